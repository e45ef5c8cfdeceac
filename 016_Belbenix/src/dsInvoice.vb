''' <summary>
''' Typed DataSet dsInvoice: Invoice.
''' Tables and columns are those that frmInvoicesMain, sql:daInvoice select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsInvoice")>
Partial Public Class dsInvoice
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Table instance returned by the Invoice property. InitVars must rebind it after anything that
    ''' rebuilds Tables, as Clone does, or Invoice would return a table that is not part of this
    ''' set.
    ''' </summary>
    Private tableInvoice As InvoiceDataTable

    ''' <summary>
    ''' The table is added under the name "Invoice", the key InvoiceDataTable passes to MyBase.New
    ''' and the name InitVars looks up later.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsInvoice"
        Me.Namespace = "http://www.tempuri.org/dsInvoice.xsd"
        Me.tableInvoice = New InvoiceDataTable()
        ' Adding the table makes this set its DataSet, so the table's rows take part in the set's
        ' AcceptChanges, RejectChanges, HasChanges and XML reading and writing.
        MyBase.Tables.Add(Me.tableInvoice)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of the property grid. Content tells designer
    ''' serialization to write the table's contents rather than assign the property, which has no
    ''' setter.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Invoice() As InvoiceDataTable
        Get
            Return Me.tableInvoice
        End Get
    End Property

    ''' <summary>
    ''' The copy carries the table structure without rows. MyBase.Clone constructs it through the
    ''' constructor above and rebuilds its tables, and InitVars then points the copy's field at the
    ''' rebuilt Invoice table instead of the one the constructor made.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsInvoice = CType(MyBase.Clone, dsInvoice)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The lookup is by name. If there is no "Invoice" table, the field is left Nothing. If the
    ''' "Invoice" table is not an InvoiceDataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableInvoice = CType(MyBase.Tables("Invoice"), InvoiceDataTable)
    End Sub

    ''' <summary>
    ''' Shared by the four typed events of InvoiceDataTable. e.Row arrives already cast to
    ''' InvoiceRow, and e.Action tells handlers whether the row was added, changed, deleted and so
    ''' on.
    ''' </summary>
    Public Delegate Sub InvoiceRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoiceRowChangeEvent)

    <System.Serializable()>
    Partial Public Class InvoiceDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Creates 49 columns whose order fixes their ItemArray positions: InvoiceNum at 0,
        ''' CollectionRep at 43 and TrackingNumber at 48. None gets a key, default value, MaxLength
        ''' or AllowDBNull setting, so every column starts a new row as DBNull, accepts DBNull later
        ''' and takes strings of any length.
        ''' </summary>
        Public Sub New()
            MyBase.New("Invoice")
            ' InvoiceNum is typed Decimal, not Integer, so code that compares, sorts or converts
            ' invoice numbers has to work in Decimal. For example, 1001 is stored as the Decimal
            ' 1001D and read back through a Decimal accessor.
            Me.Columns.Add("InvoiceNum", GetType(Decimal))
            Me.Columns.Add("InvoiceDate", GetType(Date))
            Me.Columns.Add("AmountPaid", GetType(Decimal))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("BillToName", GetType(String))
            Me.Columns.Add("BillToAddress1", GetType(String))
            Me.Columns.Add("BillToAddress2", GetType(String))
            Me.Columns.Add("BillToCity", GetType(String))
            Me.Columns.Add("BillToState", GetType(String))
            Me.Columns.Add("BillToZip", GetType(String))
            Me.Columns.Add("BillToZipExt", GetType(String))
            Me.Columns.Add("ShipToName", GetType(String))
            Me.Columns.Add("ShipToAddress1", GetType(String))
            Me.Columns.Add("ShipToAddress2", GetType(String))
            Me.Columns.Add("ShipToCity", GetType(String))
            Me.Columns.Add("ShipToState", GetType(String))
            Me.Columns.Add("ShipToZip", GetType(String))
            Me.Columns.Add("ShipToZipExt", GetType(String))
            Me.Columns.Add("Attention", GetType(String))
            Me.Columns.Add("DateDue", GetType(Date))
            Me.Columns.Add("Terms", GetType(String))
            Me.Columns.Add("PO", GetType(String))
            Me.Columns.Add("Rep", GetType(String))
            Me.Columns.Add("ShipVia", GetType(String))
            Me.Columns.Add("DiscountType", GetType(String))
            Me.Columns.Add("DiscountAmount", GetType(Decimal))
            Me.Columns.Add("TaxType", GetType(String))
            Me.Columns.Add("TaxAmount", GetType(Decimal))
            Me.Columns.Add("ShippingCost", GetType(Decimal))
            Me.Columns.Add("TotalCost", GetType(Decimal))
            Me.Columns.Add("ReferenceNum", GetType(String))
            Me.Columns.Add("Memo", GetType(String))
            Me.Columns.Add("CustComments", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            ' Boolean columns such as Posted and InvoiceSent hold three states here (DBNull, False
            ' and True) because nothing forbids null. Code that treats a missing value as False
            ' must check for DBNull itself.
            Me.Columns.Add("Posted", GetType(Boolean))
            Me.Columns.Add("DatePosted", GetType(Date))
            Me.Columns.Add("Batch_Creation", GetType(String))
            Me.Columns.Add("Batch_Posting", GetType(String))
            Me.Columns.Add("InvoiceSent", GetType(Boolean))
            Me.Columns.Add("DateSent", GetType(Date))
            Me.Columns.Add("SentBy", GetType(String))
            Me.Columns.Add("CollectionRep", GetType(Integer))
            ' The value overload of AddInvoiceRow stops at CollectionRep, so the five columns from
            ' here down stay DBNull after it. Code reaches them by name, for example
            ' row("ShowPayLink").
            Me.Columns.Add("ShowMessage", GetType(Boolean))
            Me.Columns.Add("ShowPayLink", GetType(Boolean))
            Me.Columns.Add("DisableAccess", GetType(Boolean))
            Me.Columns.Add("NotificationMessage", GetType(String))
            Me.Columns.Add("TrackingNumber", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. A rename in the
        ''' constructor that is not repeated here makes the property return Nothing, and the
        ''' matching InvoiceRow accessors then fail.
        ''' </summary>
        Public ReadOnly Property InvoiceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceNum")
            End Get
        End Property

        ''' <summary>
        ''' All six Date columns are typed Date, so a value written through the untyped indexer must
        ''' convert to Date or the assignment throws.
        ''' </summary>
        Public ReadOnly Property InvoiceDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceDate")
            End Get
        End Property

        Public ReadOnly Property AmountPaidColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AmountPaid")
            End Get
        End Property

        ''' <summary>
        ''' Integer, the same type as ProfileId in dsInheritProfile. The two are separate DataSets,
        ''' so nothing in this table enforces that a ProfileID matches an existing profile row.
        ''' </summary>
        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property BillToNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToName")
            End Get
        End Property

        Public ReadOnly Property BillToAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToAddress1")
            End Get
        End Property

        Public ReadOnly Property BillToAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToAddress2")
            End Get
        End Property

        Public ReadOnly Property BillToCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToCity")
            End Get
        End Property

        Public ReadOnly Property BillToStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToState")
            End Get
        End Property

        Public ReadOnly Property BillToZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToZip")
            End Get
        End Property

        Public ReadOnly Property BillToZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillToZipExt")
            End Get
        End Property

        Public ReadOnly Property ShipToNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToName")
            End Get
        End Property

        Public ReadOnly Property ShipToAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToAddress1")
            End Get
        End Property

        Public ReadOnly Property ShipToAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToAddress2")
            End Get
        End Property

        Public ReadOnly Property ShipToCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToCity")
            End Get
        End Property

        Public ReadOnly Property ShipToStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToState")
            End Get
        End Property

        Public ReadOnly Property ShipToZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToZip")
            End Get
        End Property

        Public ReadOnly Property ShipToZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipToZipExt")
            End Get
        End Property

        Public ReadOnly Property AttentionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attention")
            End Get
        End Property

        Public ReadOnly Property DateDueColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateDue")
            End Get
        End Property

        Public ReadOnly Property TermsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Terms")
            End Get
        End Property

        Public ReadOnly Property POColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PO")
            End Get
        End Property

        Public ReadOnly Property RepColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Rep")
            End Get
        End Property

        Public ReadOnly Property ShipViaColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShipVia")
            End Get
        End Property

        Public ReadOnly Property DiscountTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DiscountType")
            End Get
        End Property

        Public ReadOnly Property DiscountAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DiscountAmount")
            End Get
        End Property

        Public ReadOnly Property TaxTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaxType")
            End Get
        End Property

        Public ReadOnly Property TaxAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaxAmount")
            End Get
        End Property

        Public ReadOnly Property ShippingCostColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ShippingCost")
            End Get
        End Property

        ''' <summary>
        ''' Plain stored column with no Expression, so TotalCost holds whatever was loaded or
        ''' assigned and does not follow DiscountAmount, TaxAmount or ShippingCost.
        ''' </summary>
        Public ReadOnly Property TotalCostColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TotalCost")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNum")
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Memo")
            End Get
        End Property

        Public ReadOnly Property CustCommentsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CustComments")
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

        Public ReadOnly Property PostedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Posted")
            End Get
        End Property

        Public ReadOnly Property DatePostedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DatePosted")
            End Get
        End Property

        Public ReadOnly Property Batch_CreationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Batch_Creation")
            End Get
        End Property

        Public ReadOnly Property Batch_PostingColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Batch_Posting")
            End Get
        End Property

        Public ReadOnly Property InvoiceSentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceSent")
            End Get
        End Property

        Public ReadOnly Property DateSentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateSent")
            End Get
        End Property

        Public ReadOnly Property SentByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SentBy")
            End Get
        End Property

        Public ReadOnly Property CollectionRepColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CollectionRep")
            End Get
        End Property

        ''' <summary>
        ''' Equals Rows.Count, which still includes rows marked deleted until AcceptChanges removes
        ''' them, so it can exceed the number of rows a caller can actually read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional lookup, so an index below 0 or not below Count throws. The cast holds because
        ''' NewRowFromBuilder makes this table's rows InvoiceRow instances.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As InvoiceRow
            Get
                Return CType(Me.Rows(index), InvoiceRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the four On... overrides at the end of this class, each after the matching
        ''' untyped DataTable event has gone to its handlers.
        ''' </summary>
        Public Event InvoiceRowChanging As InvoiceRowChangeEventHandler
        Public Event InvoiceRowChanged As InvoiceRowChangeEventHandler
        Public Event InvoiceRowDeleting As InvoiceRowChangeEventHandler
        Public Event InvoiceRowDeleted As InvoiceRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewInvoiceRow on this table and must not already be in Rows. A
        ''' row that belongs to another table, or the same row added twice, makes Rows.Add throw. A
        ''' successful add raises InvoiceRowChanging and InvoiceRowChanged with action Add.
        ''' </summary>
        Public Overloads Sub AddInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Parameters map one to one, in order, onto the first 44 columns. Date, Decimal, Integer
        ''' and Boolean parameters cannot be null, so a row that needs, say, DatePosted null must
        ''' either be added here and then have SetDatePostedNull called, or be built with
        ''' NewInvoiceRow and filled field by field.
        ''' </summary>
        Public Overloads Function AddInvoiceRow(ByVal InvoiceNum As Decimal, ByVal InvoiceDate As Date, ByVal AmountPaid As Decimal, ByVal ProfileID As Integer, ByVal BillToName As String, ByVal BillToAddress1 As String, ByVal BillToAddress2 As String, ByVal BillToCity As String, ByVal BillToState As String, ByVal BillToZip As String, ByVal BillToZipExt As String, ByVal ShipToName As String, ByVal ShipToAddress1 As String, ByVal ShipToAddress2 As String, ByVal ShipToCity As String, ByVal ShipToState As String, ByVal ShipToZip As String, ByVal ShipToZipExt As String, ByVal Attention As String, ByVal DateDue As Date, ByVal Terms As String, ByVal PO As String, ByVal Rep As String, ByVal ShipVia As String, ByVal DiscountType As String, ByVal DiscountAmount As Decimal, ByVal TaxType As String, ByVal TaxAmount As Decimal, ByVal ShippingCost As Decimal, ByVal TotalCost As Decimal, ByVal ReferenceNum As String, ByVal Memo As String, ByVal CustComments As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal Posted As Boolean, ByVal DatePosted As Date, ByVal Batch_Creation As String, ByVal Batch_Posting As String, ByVal InvoiceSent As Boolean, ByVal DateSent As Date, ByVal SentBy As String, ByVal CollectionRep As Integer) As InvoiceRow
            Dim row As InvoiceRow = CType(Me.NewRow, InvoiceRow)
            ' An ItemArray shorter than the column list fills columns 0 to 43 and leaves the rest
            ' untouched. A value placed out of order lands in the wrong column or fails its type
            ' conversion; swapping InvoiceDate and AmountPaid, for example, would try to store a
            ' Date in a Decimal column and throw.
            row.ItemArray = New Object() {InvoiceNum, InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, BillToCity, BillToState, BillToZip, BillToZipExt, ShipToName, ShipToAddress1, ShipToAddress2, ShipToCity, ShipToState, ShipToZip, ShipToZipExt, Attention, DateDue, Terms, PO, Rep, ShipVia, DiscountType, DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, ReferenceNum, Memo, CustComments, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, InvoiceSent, DateSent, SentBy, CollectionRep}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with all 49 fields DBNull. It joins the table, and the typed Add
        ''' events fire, only when it is passed to AddInvoiceRow(row).
        ''' </summary>
        Public Function NewInvoiceRow() As InvoiceRow
            Return CType(Me.NewRow, InvoiceRow)
        End Function

        ''' <summary>
        ''' Takes the row out of Rows entirely instead of marking it deleted, so a following adapter
        ''' Update sends no DELETE for this invoice. Calling the row's Delete keeps it as a pending
        ''' deletion instead. Both paths raise InvoiceRowDeleting and InvoiceRowDeleted.
        ''' </summary>
        Public Sub RemoveInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Items come back as Object and need a cast to InvoiceRow. Adding or removing rows while
        ''' the loop runs makes the enumerator throw.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Called by DataTable.Clone and Copy, so copied tables remain InvoiceDataTable and keep
        ''' their typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New InvoiceDataTable()
        End Function

        ''' <summary>
        ''' NewRow creates rows through this hook, which is what makes the InvoiceRow casts in this
        ''' class valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New InvoiceRow(builder)
        End Function

        ''' <summary>
        ''' Element type that DataTable uses when it allocates row arrays, which lets an array
        ''' returned by Select be cast to InvoiceRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(InvoiceRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so untyped RowChanged handlers see the committed row before
        ''' InvoiceRowChanged handlers do.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InvoiceRowChanged(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the proposed values are committed. An exception thrown by any changing
        ''' handler propagates out of the edit, and the row keeps its old values.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InvoiceRowChanging(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row has been marked deleted or removed. The typed accessors read the
        ''' current version, which such a row no longer has, so reading fields of e.Row here throws.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InvoiceRowDeleted(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row still holds its values, so handlers that need the contents of the
        ''' row being deleted should read them here rather than in InvoiceRowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InvoiceRowDeleting(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub
    End Class

    Partial Public Class InvoiceRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor; every accessor below goes through it to
        ''' fetch its column.
        ''' </summary>
        Private tableInvoice As InvoiceDataTable

        ''' <summary>
        ''' Called from NewRowFromBuilder with the builder that binds the row to its table, so
        ''' Me.Table is already the InvoiceDataTable when it is cached.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoice = CType(Me.Table, InvoiceDataTable)
        End Sub

        ''' <summary>
        ''' Unboxes the stored Decimal. When the field is DBNull, the CType throws
        ''' InvalidCastException, so check IsInvoiceNumNull on rows that may lack a number.
        ''' </summary>
        Public Property InvoiceNum() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.InvoiceNumColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                ' On a row that belongs to the table and is outside BeginEdit, each assignment
                ' raises InvoiceRowChanging and InvoiceRowChanged with action Change.
                Me(Me.tableInvoice.InvoiceNumColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True exactly when the field holds DBNull, the one case in which the InvoiceNum
        ''' getter throws on a current row.
        ''' </summary>
        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceNumColumn)
        End Function

        ''' <summary>
        ''' After this, the InvoiceNum getter throws until a value is assigned again. On a row in
        ''' the table, the write raises the Change events just as the setter does.
        ''' </summary>
        Public Sub SetInvoiceNumNull()
            Me(Me.tableInvoice.InvoiceNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date columns follow the same rule: a null InvoiceDate throws here rather than returning
        ''' Date.MinValue, so test IsInvoiceDateNull first.
        ''' </summary>
        Public Property InvoiceDate() As Date
            Get
                Return CType(Me(Me.tableInvoice.InvoiceDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.InvoiceDateColumn) = value
            End Set
        End Property

        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceDateColumn)
        End Function

        Public Sub SetInvoiceDateNull()
            ' Storing a null InvoiceDate takes this call, because the Date setter and the value
            ' overload of AddInvoiceRow take only actual dates.
            Me(Me.tableInvoice.InvoiceDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AmountPaid is kept independently of TotalCost; nothing in this row compares the two or
        ''' derives a balance from them.
        ''' </summary>
        Public Property AmountPaid() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.AmountPaidColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.AmountPaidColumn) = value
            End Set
        End Property

        Public Function IsAmountPaidNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AmountPaidColumn)
        End Function

        Public Sub SetAmountPaidNull()
            Me(Me.tableInvoice.AmountPaidColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same DBNull rule for Integer: a missing ProfileID throws InvalidCastException instead of
        ''' returning 0.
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

        Public Property BillToName() As String
            Get
                ' A null BillToName throws here because the string accessors do not map DBNull to
                ' Nothing, so check IsBillToNameNull when a bill-to name may be missing.
                Return CType(Me(Me.tableInvoice.BillToNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToNameColumn) = value
            End Set
        End Property

        Public Function IsBillToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToNameColumn)
        End Function

        Public Sub SetBillToNameNull()
            Me(Me.tableInvoice.BillToNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BillToAddress1() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToAddress1Column) = value
            End Set
        End Property

        Public Function IsBillToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress1Column)
        End Function

        Public Sub SetBillToAddress1Null()
            Me(Me.tableInvoice.BillToAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property BillToAddress2() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToAddress2Column) = value
            End Set
        End Property

        Public Function IsBillToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress2Column)
        End Function

        Public Sub SetBillToAddress2Null()
            Me(Me.tableInvoice.BillToAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property BillToCity() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToCityColumn) = value
            End Set
        End Property

        Public Function IsBillToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToCityColumn)
        End Function

        Public Sub SetBillToCityNull()
            Me(Me.tableInvoice.BillToCityColumn) = System.Convert.DBNull
        End Sub

        Public Property BillToState() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToStateColumn) = value
            End Set
        End Property

        Public Function IsBillToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToStateColumn)
        End Function

        Public Sub SetBillToStateNull()
            Me(Me.tableInvoice.BillToStateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Zip and its extension are stored as String, so any leading zeros survive exactly as
        ''' assigned.
        ''' </summary>
        Public Property BillToZip() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToZipColumn) = value
            End Set
        End Property

        Public Function IsBillToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipColumn)
        End Function

        Public Sub SetBillToZipNull()
            Me(Me.tableInvoice.BillToZipColumn) = System.Convert.DBNull
        End Sub

        Public Property BillToZipExt() As String
            Get
                Return CType(Me(Me.tableInvoice.BillToZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.BillToZipExtColumn) = value
            End Set
        End Property

        Public Function IsBillToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipExtColumn)
        End Function

        Public Sub SetBillToZipExtNull()
            Me(Me.tableInvoice.BillToZipExtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The ShipTo fields are stored separately from the BillTo fields; nothing here copies one
        ''' group into the other when either is empty.
        ''' </summary>
        Public Property ShipToName() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToNameColumn) = value
            End Set
        End Property

        Public Function IsShipToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToNameColumn)
        End Function

        Public Sub SetShipToNameNull()
            Me(Me.tableInvoice.ShipToNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ShipToAddress1() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToAddress1Column) = value
            End Set
        End Property

        Public Function IsShipToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress1Column)
        End Function

        Public Sub SetShipToAddress1Null()
            Me(Me.tableInvoice.ShipToAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property ShipToAddress2() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToAddress2Column) = value
            End Set
        End Property

        Public Function IsShipToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress2Column)
        End Function

        Public Sub SetShipToAddress2Null()
            Me(Me.tableInvoice.ShipToAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property ShipToCity() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToCityColumn) = value
            End Set
        End Property

        Public Function IsShipToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToCityColumn)
        End Function

        Public Sub SetShipToCityNull()
            Me(Me.tableInvoice.ShipToCityColumn) = System.Convert.DBNull
        End Sub

        Public Property ShipToState() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToStateColumn) = value
            End Set
        End Property

        Public Function IsShipToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToStateColumn)
        End Function

        Public Sub SetShipToStateNull()
            Me(Me.tableInvoice.ShipToStateColumn) = System.Convert.DBNull
        End Sub

        Public Property ShipToZip() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToZipColumn) = value
            End Set
        End Property

        Public Function IsShipToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipColumn)
        End Function

        Public Sub SetShipToZipNull()
            Me(Me.tableInvoice.ShipToZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ShipToZipExt() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipToZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipToZipExtColumn) = value
            End Set
        End Property

        Public Function IsShipToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipExtColumn)
        End Function

        Public Sub SetShipToZipExtNull()
            Me(Me.tableInvoice.ShipToZipExtColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Attention, like the other String columns, has no MaxLength in this table, so assignments
        ''' of any length are accepted here.
        ''' </summary>
        Public Property Attention() As String
            Get
                Return CType(Me(Me.tableInvoice.AttentionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.AttentionColumn) = value
            End Set
        End Property

        Public Function IsAttentionNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AttentionColumn)
        End Function

        Public Sub SetAttentionNull()
            Me(Me.tableInvoice.AttentionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateDue is stored as given and is not computed from InvoiceDate or Terms by this row.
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

        Public Property Terms() As String
            Get
                Return CType(Me(Me.tableInvoice.TermsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.TermsColumn) = value
            End Set
        End Property

        Public Function IsTermsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TermsColumn)
        End Function

        Public Sub SetTermsNull()
            Me(Me.tableInvoice.TermsColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' PO, Rep, ShipVia and Terms are free text in this table; no lookup or list of allowed
        ''' values is enforced on them.
        ''' </summary>
        Public Property PO() As String
            Get
                Return CType(Me(Me.tableInvoice.POColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.POColumn) = value
            End Set
        End Property

        Public Function IsPONull() As Boolean
            Return Me.IsNull(Me.tableInvoice.POColumn)
        End Function

        Public Sub SetPONull()
            Me(Me.tableInvoice.POColumn) = System.Convert.DBNull
        End Sub

        Public Property Rep() As String
            Get
                Return CType(Me(Me.tableInvoice.RepColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.RepColumn) = value
            End Set
        End Property

        Public Function IsRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.RepColumn)
        End Function

        Public Sub SetRepNull()
            Me(Me.tableInvoice.RepColumn) = System.Convert.DBNull
        End Sub

        Public Property ShipVia() As String
            Get
                Return CType(Me(Me.tableInvoice.ShipViaColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ShipViaColumn) = value
            End Set
        End Property

        Public Function IsShipViaNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipViaColumn)
        End Function

        Public Sub SetShipViaNull()
            Me(Me.tableInvoice.ShipViaColumn) = System.Convert.DBNull
        End Sub

        Public Property DiscountType() As String
            Get
                Return CType(Me(Me.tableInvoice.DiscountTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.DiscountTypeColumn) = value
            End Set
        End Property

        Public Function IsDiscountTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountTypeColumn)
        End Function

        Public Sub SetDiscountTypeNull()
            Me(Me.tableInvoice.DiscountTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DiscountAmount and DiscountType are independent columns. This row never applies the
        ''' amount to TotalCost or interprets the type.
        ''' </summary>
        Public Property DiscountAmount() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.DiscountAmountColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.DiscountAmountColumn) = value
            End Set
        End Property

        Public Function IsDiscountAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountAmountColumn)
        End Function

        Public Sub SetDiscountAmountNull()
            Me(Me.tableInvoice.DiscountAmountColumn) = System.Convert.DBNull
        End Sub

        Public Property TaxType() As String
            Get
                Return CType(Me(Me.tableInvoice.TaxTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.TaxTypeColumn) = value
            End Set
        End Property

        Public Function IsTaxTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxTypeColumn)
        End Function

        Public Sub SetTaxTypeNull()
            Me(Me.tableInvoice.TaxTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' TaxAmount likewise stays as assigned; TaxType is not used to compute it.
        ''' </summary>
        Public Property TaxAmount() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.TaxAmountColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.TaxAmountColumn) = value
            End Set
        End Property

        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxAmountColumn)
        End Function

        Public Sub SetTaxAmountNull()
            ' Leaves TotalCost unchanged, as every other setter in this row does.
            Me(Me.tableInvoice.TaxAmountColumn) = System.Convert.DBNull
        End Sub

        Public Property ShippingCost() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.ShippingCostColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInvoice.ShippingCostColumn) = value
            End Set
        End Property

        Public Function IsShippingCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShippingCostColumn)
        End Function

        Public Sub SetShippingCostNull()
            Me(Me.tableInvoice.ShippingCostColumn) = System.Convert.DBNull
        End Sub

        Public Property TotalCost() As Decimal
            Get
                Return CType(Me(Me.tableInvoice.TotalCostColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                ' Assigning TotalCost does not recompute it or check it against AmountPaid,
                ' DiscountAmount, TaxAmount or ShippingCost; keeping these consistent is left to
                ' the caller.
                Me(Me.tableInvoice.TotalCostColumn) = value
            End Set
        End Property

        Public Function IsTotalCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TotalCostColumn)
        End Function

        Public Sub SetTotalCostNull()
            Me(Me.tableInvoice.TotalCostColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ReferenceNum is a String, unlike the Decimal InvoiceNum, so the two cannot be compared
        ''' directly without a conversion.
        ''' </summary>
        Public Property ReferenceNum() As String
            Get
                Return CType(Me(Me.tableInvoice.ReferenceNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.ReferenceNumColumn) = value
            End Set
        End Property

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.tableInvoice.ReferenceNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Memo and CustComments are separate columns; nothing in this row copies text from one to
        ''' the other.
        ''' </summary>
        Public Property Memo() As String
            Get
                Return CType(Me(Me.tableInvoice.MemoColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.MemoColumn) = value
            End Set
        End Property

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.tableInvoice.MemoColumn) = System.Convert.DBNull
        End Sub

        Public Property CustComments() As String
            Get
                Return CType(Me(Me.tableInvoice.CustCommentsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.CustCommentsColumn) = value
            End Set
        End Property

        Public Function IsCustCommentsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CustCommentsColumn)
        End Function

        Public Sub SetCustCommentsNull()
            Me(Me.tableInvoice.CustCommentsColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableInvoice.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' DateCreated, DateChanged and ChangedBy are not stamped automatically by any
                ' setter here; they change only when assigned.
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
        ''' Because Posted accepts DBNull, reading it throws on a row where posting was never
        ''' recorded. IsPostedNull separates that case from False.
        ''' </summary>
        Public Property Posted() As Boolean
            Get
                Return CType(Me(Me.tableInvoice.PostedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableInvoice.PostedColumn) = value
            End Set
        End Property

        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableInvoice.PostedColumn) = System.Convert.DBNull
        End Sub

        Public Property DatePosted() As Date
            Get
                Return CType(Me(Me.tableInvoice.DatePostedColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' Setting Posted to True does not fill DatePosted, and setting DatePosted does not
                ' set Posted; the two are written separately.
                Me(Me.tableInvoice.DatePostedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A row can have Posted True while DatePosted is DBNull, since the columns are
        ''' independent, so use this check before reading the date.
        ''' </summary>
        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.tableInvoice.DatePostedColumn) = System.Convert.DBNull
        End Sub

        Public Property Batch_Creation() As String
            Get
                Return CType(Me(Me.tableInvoice.Batch_CreationColumn), String)
            End Get
            Set(ByVal value As String)
                ' Batch_Creation and Batch_Posting are plain strings; nothing in this class
                ' validates their contents.
                Me(Me.tableInvoice.Batch_CreationColumn) = value
            End Set
        End Property

        Public Function IsBatch_CreationNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_CreationColumn)
        End Function

        Public Sub SetBatch_CreationNull()
            Me(Me.tableInvoice.Batch_CreationColumn) = System.Convert.DBNull
        End Sub

        Public Property Batch_Posting() As String
            Get
                Return CType(Me(Me.tableInvoice.Batch_PostingColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.Batch_PostingColumn) = value
            End Set
        End Property

        Public Function IsBatch_PostingNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_PostingColumn)
        End Function

        Public Sub SetBatch_PostingNull()
            Me(Me.tableInvoice.Batch_PostingColumn) = System.Convert.DBNull
        End Sub

        Public Property InvoiceSent() As Boolean
            Get
                ' InvoiceSent, DateSent and SentBy are independent fields, in the same way as
                ' Posted and DatePosted.
                Return CType(Me(Me.tableInvoice.InvoiceSentColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableInvoice.InvoiceSentColumn) = value
            End Set
        End Property

        Public Function IsInvoiceSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceSentColumn)
        End Function

        Public Sub SetInvoiceSentNull()
            Me(Me.tableInvoice.InvoiceSentColumn) = System.Convert.DBNull
        End Sub

        Public Property DateSent() As Date
            Get
                ' Same DBNull rule as the other Date fields: test IsDateSentNull before reading.
                Return CType(Me(Me.tableInvoice.DateSentColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInvoice.DateSentColumn) = value
            End Set
        End Property

        Public Function IsDateSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateSentColumn)
        End Function

        Public Sub SetDateSentNull()
            Me(Me.tableInvoice.DateSentColumn) = System.Convert.DBNull
        End Sub

        Public Property SentBy() As String
            Get
                Return CType(Me(Me.tableInvoice.SentByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInvoice.SentByColumn) = value
            End Set
        End Property

        Public Function IsSentByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.SentByColumn)
        End Function

        Public Sub SetSentByNull()
            Me(Me.tableInvoice.SentByColumn) = System.Convert.DBNull
        End Sub

        Public Property CollectionRep() As Integer
            Get
                ' Last column that the value overload of AddInvoiceRow fills. A DBNull here throws
                ' InvalidCastException, as ProfileID does.
                Return CType(Me(Me.tableInvoice.CollectionRepColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoice.CollectionRepColumn) = value
            End Set
        End Property

        Public Function IsCollectionRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CollectionRepColumn)
        End Function

        Public Sub SetCollectionRepNull()
            ' Writes DBNull.Value, which every column accepts because none sets AllowDBNull to
            ' False.
            Me(Me.tableInvoice.CollectionRepColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the four typed table events; row and action are fixed when the table builds
    ''' the instance.
    ''' </summary>
    Public Class InvoiceRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As InvoiceRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As InvoiceRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The same InvoiceRow instance the table holds, so edits made through it in a handler
        ''' change that table row.
        ''' </summary>
        Public ReadOnly Property Row() As InvoiceRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells handlers why the row event fired: Add for a new row, Change for an edit, and
        ''' Delete for both the deleting and deleted events.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
