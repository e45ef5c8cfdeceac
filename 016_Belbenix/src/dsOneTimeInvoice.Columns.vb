' Completes the typed DataSet dsOneTimeInvoice where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsOneTimeInvoice

    ''' <summary>
    ''' Cached references to the three tables. InitClass creates them, and InitVars rebinds them by
    ''' name after Clone.
    ''' </summary>
    Private tableInvoice As InvoiceDataTable
    ''' <summary>
    ''' Holds the InvoiceLineItem table, whose rows are InvoiceLineItemRow objects reached through
    ''' their cached tableInvoiceLineItem reference.
    ''' </summary>
    Private tableInvoiceLineItem As InvoiceLineItemDataTable
    ''' <summary>
    ''' Holds the Profile table, whose rows are ProfileRow objects with the ProfileID and ASF
    ''' members below.
    ''' </summary>
    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' Runs InitClass between BeginInit and EndInit, the DataSet's ISupportInitialize pair, so the
    ''' schema setup is treated as one initialization step.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Sets the DataSet-level XML names, turns constraint checking on, and creates the three tables
    ''' in the order Invoice, InvoiceLineItem, Profile. No keys or DataRelations are created in this
    ''' method.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsOneTimeInvoice"
        ' An empty prefix writes the DataSet's XML elements without a namespace prefix.
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsOneTimeInvoice.xsd"
        ' With True, any unique or foreign-key constraint present on these tables is checked as
        ' rows are added or changed, and a violating edit throws.
        Me.EnforceConstraints = True
        Me.tableInvoice = New InvoiceDataTable()
        MyBase.Tables.Add(Me.tableInvoice)
        Me.tableInvoiceLineItem = New InvoiceLineItemDataTable()
        MyBase.Tables.Add(Me.tableInvoiceLineItem)
        Me.tableProfile = New ProfileDataTable()
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' These three properties return the cached fields, so they reflect the tables bound by the
    ''' last InitClass or InitVars.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Invoice() As InvoiceDataTable
        Get
            Return Me.tableInvoice
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property InvoiceLineItem() As InvoiceLineItemDataTable
        Get
            Return Me.tableInvoiceLineItem
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' The base copy is this same type, but its fields must point at the tables it actually holds.
    ''' InitVars does that for the DataSet, and through each table's InitVars for every column
    ''' field.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsOneTimeInvoice = CType(MyBase.Clone, dsOneTimeInvoice)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks each table up by name and, if found, refreshes its column fields. A missing table
    ''' leaves its field Nothing and skips that table's InitVars without error.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableInvoice = CType(MyBase.Tables("Invoice"), InvoiceDataTable)
        If (Not (Me.tableInvoice) Is Nothing) Then
            Me.tableInvoice.InitVars()
        End If
        Me.tableInvoiceLineItem = CType(MyBase.Tables("InvoiceLineItem"), InvoiceLineItemDataTable)
        If (Not (Me.tableInvoiceLineItem) Is Nothing) Then
            Me.tableInvoiceLineItem.InitVars()
        End If
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
        If (Not (Me.tableProfile) Is Nothing) Then
            Me.tableProfile.InitVars()
        End If
    End Sub

    <Global.System.Serializable()>
    Partial Public Class InvoiceDataTable
        Inherits Global.System.Data.TypedTableBase(Of InvoiceRow)

        ''' <summary>
        ''' Column objects cached one per field, so the XColumn properties and row accessors avoid a
        ''' name lookup. InitClass fills them when building the table, and InitVars when the table
        ''' was cloned.
        ''' </summary>
        Private columnBillToAddress1 As Global.System.Data.DataColumn
        Private columnBillToAddress2 As Global.System.Data.DataColumn
        Private columnBillToCity As Global.System.Data.DataColumn
        Private columnBillToState As Global.System.Data.DataColumn
        Private columnBillToZip As Global.System.Data.DataColumn
        Private columnBillToZipExt As Global.System.Data.DataColumn
        Private columnShipToName As Global.System.Data.DataColumn
        Private columnShipToAddress1 As Global.System.Data.DataColumn
        Private columnShipToAddress2 As Global.System.Data.DataColumn
        Private columnShipToCity As Global.System.Data.DataColumn
        Private columnShipToState As Global.System.Data.DataColumn
        Private columnShipToZip As Global.System.Data.DataColumn
        Private columnShipToZipExt As Global.System.Data.DataColumn
        Private columnAttention As Global.System.Data.DataColumn
        Private columnDateDue As Global.System.Data.DataColumn
        Private columnTerms As Global.System.Data.DataColumn
        Private columnPO As Global.System.Data.DataColumn
        Private columnRep As Global.System.Data.DataColumn
        Private columnShipVia As Global.System.Data.DataColumn
        Private columnDiscountType As Global.System.Data.DataColumn
        Private columnDiscountAmount As Global.System.Data.DataColumn
        Private columnTaxType As Global.System.Data.DataColumn
        Private columnTaxAmount As Global.System.Data.DataColumn
        Private columnShippingCost As Global.System.Data.DataColumn
        Private columnTotalCost As Global.System.Data.DataColumn
        Private columnReferenceNum As Global.System.Data.DataColumn
        Private columnMemo As Global.System.Data.DataColumn
        Private columnCustComments As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnPosted As Global.System.Data.DataColumn
        Private columnDatePosted As Global.System.Data.DataColumn
        Private columnBatch_Creation As Global.System.Data.DataColumn
        Private columnBatch_Posting As Global.System.Data.DataColumn
        Private columnInvoiceSent As Global.System.Data.DataColumn
        Private columnDateSent As Global.System.Data.DataColumn
        Private columnSentBy As Global.System.Data.DataColumn
        Private columnCollectionRep As Global.System.Data.DataColumn
        Private columnInvoiceNum As Global.System.Data.DataColumn
        Private columnInvoiceDate As Global.System.Data.DataColumn
        Private columnAmountPaid As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        ''' <summary>
        ''' BillToName is added last in InitClass, so its ordinal is 43, even though the other
        ''' billing fields are the first columns.
        ''' </summary>
        Private columnBillToName As Global.System.Data.DataColumn

        ''' <summary>
        ''' The table name must be "Invoice" before InitClass runs, because the DataSet's InitVars
        ''' finds the table by that name. BeginInit and EndInit bracket the column setup.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Invoice"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Adds 44 columns, each mapped as an XML element and without an expression. None sets
        ''' AllowDBNull, a default, a maximum length or a key, so every column accepts DBNull and
        ''' values are checked only against their .NET type.
        ''' </summary>
        Private Sub InitClass()
            Me.columnBillToAddress1 = New Global.System.Data.DataColumn("BillToAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToAddress1)
            Me.columnBillToAddress2 = New Global.System.Data.DataColumn("BillToAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToAddress2)
            Me.columnBillToCity = New Global.System.Data.DataColumn("BillToCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToCity)
            Me.columnBillToState = New Global.System.Data.DataColumn("BillToState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToState)
            Me.columnBillToZip = New Global.System.Data.DataColumn("BillToZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToZip)
            Me.columnBillToZipExt = New Global.System.Data.DataColumn("BillToZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToZipExt)
            Me.columnShipToName = New Global.System.Data.DataColumn("ShipToName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToName)
            Me.columnShipToAddress1 = New Global.System.Data.DataColumn("ShipToAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToAddress1)
            Me.columnShipToAddress2 = New Global.System.Data.DataColumn("ShipToAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToAddress2)
            Me.columnShipToCity = New Global.System.Data.DataColumn("ShipToCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToCity)
            Me.columnShipToState = New Global.System.Data.DataColumn("ShipToState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToState)
            Me.columnShipToZip = New Global.System.Data.DataColumn("ShipToZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToZip)
            Me.columnShipToZipExt = New Global.System.Data.DataColumn("ShipToZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipToZipExt)
            Me.columnAttention = New Global.System.Data.DataColumn("Attention", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttention)
            ' DateDue is the first Date column. DateCreated, DateChanged, DatePosted, DateSent and
            ' InvoiceDate are the others, and each can hold DBNull as well as a date.
            Me.columnDateDue = New Global.System.Data.DataColumn("DateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDue)
            Me.columnTerms = New Global.System.Data.DataColumn("Terms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms)
            Me.columnPO = New Global.System.Data.DataColumn("PO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPO)
            Me.columnRep = New Global.System.Data.DataColumn("Rep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRep)
            Me.columnShipVia = New Global.System.Data.DataColumn("ShipVia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipVia)
            Me.columnDiscountType = New Global.System.Data.DataColumn("DiscountType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountType)
            ' The amount columns (DiscountAmount, TaxAmount, ShippingCost, TotalCost, AmountPaid)
            ' are Double. TotalCost is not derived from the others, because no column carries an
            ' expression.
            Me.columnDiscountAmount = New Global.System.Data.DataColumn("DiscountAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountAmount)
            Me.columnTaxType = New Global.System.Data.DataColumn("TaxType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxType)
            Me.columnTaxAmount = New Global.System.Data.DataColumn("TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAmount)
            Me.columnShippingCost = New Global.System.Data.DataColumn("ShippingCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingCost)
            Me.columnTotalCost = New Global.System.Data.DataColumn("TotalCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalCost)
            Me.columnReferenceNum = New Global.System.Data.DataColumn("ReferenceNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferenceNum)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnCustComments = New Global.System.Data.DataColumn("CustComments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustComments)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            ' Posted and InvoiceSent are Boolean columns that can also hold DBNull, so each has
            ' three states: True, False and null.
            Me.columnPosted = New Global.System.Data.DataColumn("Posted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosted)
            Me.columnDatePosted = New Global.System.Data.DataColumn("DatePosted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePosted)
            Me.columnBatch_Creation = New Global.System.Data.DataColumn("Batch_Creation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatch_Creation)
            Me.columnBatch_Posting = New Global.System.Data.DataColumn("Batch_Posting", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatch_Posting)
            Me.columnInvoiceSent = New Global.System.Data.DataColumn("InvoiceSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceSent)
            Me.columnDateSent = New Global.System.Data.DataColumn("DateSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSent)
            Me.columnSentBy = New Global.System.Data.DataColumn("SentBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSentBy)
            ' CollectionRep, InvoiceNum and ProfileID are the Integer columns. InvoiceNum is not
            ' declared unique or as a key here, so duplicate invoice numbers are accepted.
            Me.columnCollectionRep = New Global.System.Data.DataColumn("CollectionRep", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCollectionRep)
            Me.columnInvoiceNum = New Global.System.Data.DataColumn("InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNum)
            Me.columnInvoiceDate = New Global.System.Data.DataColumn("InvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDate)
            Me.columnAmountPaid = New Global.System.Data.DataColumn("AmountPaid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountPaid)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnBillToName = New Global.System.Data.DataColumn("BillToName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToName)
        End Sub

        ''' <summary>
        ''' Re-reads every column field by name. This must run after the table is cloned, or the
        ''' fields could refer to columns no longer in this table. A name absent from Columns leaves
        ''' its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnBillToAddress1 = MyBase.Columns("BillToAddress1")
            Me.columnBillToAddress2 = MyBase.Columns("BillToAddress2")
            Me.columnBillToCity = MyBase.Columns("BillToCity")
            Me.columnBillToState = MyBase.Columns("BillToState")
            Me.columnBillToZip = MyBase.Columns("BillToZip")
            Me.columnBillToZipExt = MyBase.Columns("BillToZipExt")
            Me.columnShipToName = MyBase.Columns("ShipToName")
            Me.columnShipToAddress1 = MyBase.Columns("ShipToAddress1")
            Me.columnShipToAddress2 = MyBase.Columns("ShipToAddress2")
            Me.columnShipToCity = MyBase.Columns("ShipToCity")
            Me.columnShipToState = MyBase.Columns("ShipToState")
            Me.columnShipToZip = MyBase.Columns("ShipToZip")
            Me.columnShipToZipExt = MyBase.Columns("ShipToZipExt")
            Me.columnAttention = MyBase.Columns("Attention")
            Me.columnDateDue = MyBase.Columns("DateDue")
            Me.columnTerms = MyBase.Columns("Terms")
            Me.columnPO = MyBase.Columns("PO")
            Me.columnRep = MyBase.Columns("Rep")
            Me.columnShipVia = MyBase.Columns("ShipVia")
            Me.columnDiscountType = MyBase.Columns("DiscountType")
            Me.columnDiscountAmount = MyBase.Columns("DiscountAmount")
            Me.columnTaxType = MyBase.Columns("TaxType")
            Me.columnTaxAmount = MyBase.Columns("TaxAmount")
            Me.columnShippingCost = MyBase.Columns("ShippingCost")
            Me.columnTotalCost = MyBase.Columns("TotalCost")
            Me.columnReferenceNum = MyBase.Columns("ReferenceNum")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnCustComments = MyBase.Columns("CustComments")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnPosted = MyBase.Columns("Posted")
            Me.columnDatePosted = MyBase.Columns("DatePosted")
            Me.columnBatch_Creation = MyBase.Columns("Batch_Creation")
            Me.columnBatch_Posting = MyBase.Columns("Batch_Posting")
            Me.columnInvoiceSent = MyBase.Columns("InvoiceSent")
            Me.columnDateSent = MyBase.Columns("DateSent")
            Me.columnSentBy = MyBase.Columns("SentBy")
            Me.columnCollectionRep = MyBase.Columns("CollectionRep")
            Me.columnInvoiceNum = MyBase.Columns("InvoiceNum")
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnAmountPaid = MyBase.Columns("AmountPaid")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnBillToName = MyBase.Columns("BillToName")
        End Sub

        ''' <summary>
        ''' Column properties return the cached fields directly. After a Clone they are correct only
        ''' once InitVars has run, which the Clone override below ensures.
        ''' </summary>
        Public ReadOnly Property BillToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToAddress1
            End Get
        End Property

        Public ReadOnly Property BillToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToAddress2
            End Get
        End Property

        Public ReadOnly Property BillToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToCity
            End Get
        End Property

        Public ReadOnly Property BillToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToState
            End Get
        End Property

        Public ReadOnly Property BillToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToZip
            End Get
        End Property

        Public ReadOnly Property BillToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToZipExt
            End Get
        End Property

        Public ReadOnly Property ShipToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToName
            End Get
        End Property

        Public ReadOnly Property ShipToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToAddress1
            End Get
        End Property

        Public ReadOnly Property ShipToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToAddress2
            End Get
        End Property

        Public ReadOnly Property ShipToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToCity
            End Get
        End Property

        Public ReadOnly Property ShipToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToState
            End Get
        End Property

        Public ReadOnly Property ShipToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToZip
            End Get
        End Property

        Public ReadOnly Property ShipToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToZipExt
            End Get
        End Property

        Public ReadOnly Property AttentionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttention
            End Get
        End Property

        Public ReadOnly Property DateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDue
            End Get
        End Property

        Public ReadOnly Property TermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms
            End Get
        End Property

        Public ReadOnly Property POColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO
            End Get
        End Property

        Public ReadOnly Property RepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRep
            End Get
        End Property

        Public ReadOnly Property ShipViaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipVia
            End Get
        End Property

        Public ReadOnly Property DiscountTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountType
            End Get
        End Property

        Public ReadOnly Property DiscountAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountAmount
            End Get
        End Property

        Public ReadOnly Property TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxType
            End Get
        End Property

        Public ReadOnly Property TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxAmount
            End Get
        End Property

        Public ReadOnly Property ShippingCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingCost
            End Get
        End Property

        Public ReadOnly Property TotalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalCost
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceNum
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property CustCommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustComments
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property PostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosted
            End Get
        End Property

        Public ReadOnly Property DatePostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatePosted
            End Get
        End Property

        Public ReadOnly Property Batch_CreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Creation
            End Get
        End Property

        Public ReadOnly Property Batch_PostingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Posting
            End Get
        End Property

        Public ReadOnly Property InvoiceSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceSent
            End Get
        End Property

        Public ReadOnly Property DateSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateSent
            End Get
        End Property

        Public ReadOnly Property SentByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSentBy
            End Get
        End Property

        Public ReadOnly Property CollectionRepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCollectionRep
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNum
            End Get
        End Property

        Public ReadOnly Property InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceDate
            End Get
        End Property

        Public ReadOnly Property AmountPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountPaid
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property BillToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToName
            End Get
        End Property

        ''' <summary>
        ''' Row count including rows still present in Rows in the Deleted state. It is 0 for an
        ''' empty table.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access with a cast that holds because NewRowFromBuilder creates every row.
        ''' Indexes outside 0 to Count - 1 throw.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As InvoiceRow
            Get
                Return CType(Me.Rows(index), InvoiceRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events mirror DataTable's RowChanging, RowChanged, RowDeleting and
        ''' RowDeleted. The overrides at the end of this class raise them.
        ''' </summary>
        Public Event InvoiceRowChanging As InvoiceRowChangeEventHandler

        Public Event InvoiceRowChanged As InvoiceRowChangeEventHandler

        Public Event InvoiceRowDeleting As InvoiceRowChangeEventHandler

        Public Event InvoiceRowDeleted As InvoiceRowChangeEventHandler

        ''' <summary>
        ''' Adds a row created by this table. DataRowCollection.Add rejects a row that is already in
        ''' a table.
        ''' </summary>
        Public Overloads Sub AddInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The new row is detached and holds DBNull in all 44 columns until they are set. It joins
        ''' the table only through AddInvoiceRow.
        ''' </summary>
        Public Function NewInvoiceRow() As InvoiceRow
            Return CType(Me.NewRow, InvoiceRow)
        End Function

        ''' <summary>
        ''' Removes the row outright, so it is not kept as a Deleted row for an adapter to delete
        ''' from the database.
        ''' </summary>
        Public Sub RemoveInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The base clones the schema into an instance from CreateInstance. InitVars then binds the
        ''' copy's column fields to the copy's own columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InvoiceDataTable = CType(MyBase.Clone, InvoiceDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Gives Clone and Copy a new InvoiceDataTable, whose constructor builds the same 44
        ''' columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InvoiceDataTable()
        End Function

        ''' <summary>
        ''' Routes every NewRow call to InvoiceRow. The casts in Item, NewInvoiceRow and the event
        ''' overrides depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InvoiceRow(builder)
        End Function

        ''' <summary>
        ''' Matches NewRowFromBuilder, so the base class and TypedTableBase(Of InvoiceRow) both
        ''' treat rows as InvoiceRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InvoiceRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InvoiceRowChanged(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' InvoiceRowChanging handlers see the row before the change is committed. An exception
        ''' thrown there stops the edit.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InvoiceRowChanging(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after deletion. A row that had only been added is already Detached, and any other
        ''' row is Deleted, so its current values are not readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InvoiceRowDeleted(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the deletion takes effect, the last point at which handlers can read the
        ''' row's current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InvoiceRowDeleting(Me, New InvoiceRowChangeEvent(CType(e.Row, InvoiceRow), e.Action))
        End Sub
    End Class

    Partial Public Class InvoiceRow

        ''' <summary>
        ''' Each IsXNull tests the stored value for DBNull through the cached column. Test it before
        ''' reading the matching typed value, whose conversion fails on DBNull.
        ''' </summary>
        Public Function IsBillToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress1Column)
        End Function

        ''' <summary>
        ''' Each SetXNull writes DBNull and raises InvoiceRowChanging and InvoiceRowChanged like any
        ''' other edit.
        ''' </summary>
        Public Sub SetBillToAddress1Null()
            Me(Me.tableInvoice.BillToAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress2Column)
        End Function

        Public Sub SetBillToAddress2Null()
            Me(Me.tableInvoice.BillToAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToCityColumn)
        End Function

        Public Sub SetBillToCityNull()
            Me(Me.tableInvoice.BillToCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToStateColumn)
        End Function

        Public Sub SetBillToStateNull()
            Me(Me.tableInvoice.BillToStateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' BillToZip and BillToZipExt are separate String columns, so nulling one leaves the other
        ''' untouched.
        ''' </summary>
        Public Function IsBillToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipColumn)
        End Function

        Public Sub SetBillToZipNull()
            Me(Me.tableInvoice.BillToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipExtColumn)
        End Function

        Public Sub SetBillToZipExtNull()
            Me(Me.tableInvoice.BillToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToNameColumn)
        End Function

        Public Sub SetShipToNameNull()
            Me(Me.tableInvoice.ShipToNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress1Column)
        End Function

        Public Sub SetShipToAddress1Null()
            Me(Me.tableInvoice.ShipToAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress2Column)
        End Function

        Public Sub SetShipToAddress2Null()
            Me(Me.tableInvoice.ShipToAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToCityColumn)
        End Function

        Public Sub SetShipToCityNull()
            Me(Me.tableInvoice.ShipToCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToStateColumn)
        End Function

        Public Sub SetShipToStateNull()
            Me(Me.tableInvoice.ShipToStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipColumn)
        End Function

        Public Sub SetShipToZipNull()
            Me(Me.tableInvoice.ShipToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipExtColumn)
        End Function

        Public Sub SetShipToZipExtNull()
            Me(Me.tableInvoice.ShipToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAttentionNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AttentionColumn)
        End Function

        Public Sub SetAttentionNull()
            Me(Me.tableInvoice.AttentionColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For Date columns such as DateDue, DBNull is the only way to store "no date";
        ''' Date.MinValue would be a stored value.
        ''' </summary>
        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableInvoice.DateDueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTermsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TermsColumn)
        End Function

        Public Sub SetTermsNull()
            Me(Me.tableInvoice.TermsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPONull() As Boolean
            Return Me.IsNull(Me.tableInvoice.POColumn)
        End Function

        Public Sub SetPONull()
            Me(Me.tableInvoice.POColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.RepColumn)
        End Function

        Public Sub SetRepNull()
            Me(Me.tableInvoice.RepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipViaNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipViaColumn)
        End Function

        Public Sub SetShipViaNull()
            Me(Me.tableInvoice.ShipViaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscountTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountTypeColumn)
        End Function

        Public Sub SetDiscountTypeNull()
            Me(Me.tableInvoice.DiscountTypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null DiscountAmount is not the same as 0. Code that sums amounts must handle DBNull
        ''' itself, since the table does not.
        ''' </summary>
        Public Function IsDiscountAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountAmountColumn)
        End Function

        Public Sub SetDiscountAmountNull()
            Me(Me.tableInvoice.DiscountAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxTypeColumn)
        End Function

        Public Sub SetTaxTypeNull()
            Me(Me.tableInvoice.TaxTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxAmountColumn)
        End Function

        Public Sub SetTaxAmountNull()
            Me(Me.tableInvoice.TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShippingCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShippingCostColumn)
        End Function

        Public Sub SetShippingCostNull()
            Me(Me.tableInvoice.ShippingCostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TotalCostColumn)
        End Function

        Public Sub SetTotalCostNull()
            Me(Me.tableInvoice.TotalCostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.tableInvoice.ReferenceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.tableInvoice.MemoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustCommentsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CustCommentsColumn)
        End Function

        Public Sub SetCustCommentsNull()
            Me(Me.tableInvoice.CustCommentsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableInvoice.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableInvoice.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableInvoice.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DBNull in Posted is the third state besides True and False, and IsPostedNull is the way
        ''' to detect it.
        ''' </summary>
        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableInvoice.PostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.tableInvoice.DatePostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBatch_CreationNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_CreationColumn)
        End Function

        Public Sub SetBatch_CreationNull()
            Me(Me.tableInvoice.Batch_CreationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBatch_PostingNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_PostingColumn)
        End Function

        Public Sub SetBatch_PostingNull()
            Me(Me.tableInvoice.Batch_PostingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInvoiceSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceSentColumn)
        End Function

        Public Sub SetInvoiceSentNull()
            Me(Me.tableInvoice.InvoiceSentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateSentColumn)
        End Function

        Public Sub SetDateSentNull()
            Me(Me.tableInvoice.DateSentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSentByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.SentByColumn)
        End Function

        Public Sub SetSentByNull()
            Me(Me.tableInvoice.SentByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCollectionRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CollectionRepColumn)
        End Function

        Public Sub SetCollectionRepNull()
            Me(Me.tableInvoice.CollectionRepColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clearing InvoiceNum is allowed because the column carries no key or AllowDBNull
        ''' restriction.
        ''' </summary>
        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableInvoice.InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clears InvoiceDate by writing DBNull. IsNull on InvoiceDateColumn tells whether the
        ''' column is null.
        ''' </summary>
        Public Sub SetInvoiceDateNull()
            Me(Me.tableInvoice.InvoiceDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAmountPaidNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AmountPaidColumn)
        End Function

        Public Sub SetAmountPaidNull()
            Me(Me.tableInvoice.AmountPaidColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID here is a plain Integer column. No relation to the Profile table's ProfileID
        ''' is defined in this setup.
        ''' </summary>
        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableInvoice.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToNameColumn)
        End Function

        Public Sub SetBillToNameNull()
            Me(Me.tableInvoice.BillToNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Delegate for InvoiceRow events. The argument's Row is already typed, so handlers need no
    ''' cast.
    ''' </summary>
    Public Delegate Sub InvoiceRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoiceRowChangeEvent)

    ''' <summary>
    ''' Event arguments created for each raise, with the row and action fixed at construction.
    ''' </summary>
    Public Class InvoiceRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InvoiceRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InvoiceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InvoiceRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class InvoiceLineItemRow

        ''' <summary>
        ''' Friend, so only code in this assembly can create rows this way. The constructor caches
        ''' the owning table so the typed properties can reach its columns; the cast throws if the
        ''' builder belongs to a table of another class.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoiceLineItem = CType(Me.Table, InvoiceLineItemDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull value makes CType throw InvalidCastException. The getter turns that into a
        ''' StrongTypingException naming the column and table, with the original exception as the
        ''' inner one.
        ''' </summary>
        Public Property LineItemID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoiceLineItem.LineItemIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineItemID' in table 'InvoiceLineItem' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Setting raises the table's row-change events. This property cannot write DBNull;
                ' use SetLineItemIDNull for that.
                Me(Me.tableInvoiceLineItem.LineItemIDColumn) = value
            End Set
        End Property

        Public Function IsLineItemIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.LineItemIDColumn)
        End Function

        Public Sub SetLineItemIDNull()
            Me(Me.tableInvoiceLineItem.LineItemIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same DBNull handling as LineItemID, for the line item's InvoiceNum value.
        ''' </summary>
        Public Property InvoiceNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoiceLineItem.InvoiceNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNum' in table 'InvoiceLineItem' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInvoiceLineItem.InvoiceNumColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' CommissionPercent, CommissionAmount, EventSignUpID, BillingID and PledgeID have only
        ''' null-test and null-set methods in this class. Each tests or writes DBNull through the
        ''' table's cached column.
        ''' </summary>
        Public Function IsCommissionPercentNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.CommissionPercentColumn)
        End Function

        Public Sub SetCommissionPercentNull()
            Me(Me.tableInvoiceLineItem.CommissionPercentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCommissionAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.CommissionAmountColumn)
        End Function

        Public Sub SetCommissionAmountNull()
            Me(Me.tableInvoiceLineItem.CommissionAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableInvoiceLineItem.EventSignUpIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillingIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.BillingIDColumn)
        End Function

        Public Sub SetBillingIDNull()
            Me(Me.tableInvoiceLineItem.BillingIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPledgeIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItem.PledgeIDColumn)
        End Function

        Public Sub SetPledgeIDNull()
            Me(Me.tableInvoiceLineItem.PledgeIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Delegate for the line-item row events, taking the typed argument class below.
    ''' </summary>
    Public Delegate Sub InvoiceLineItemRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoiceLineItemRowChangeEvent)

    ''' <summary>
    ''' Same shape as InvoiceRowChangeEvent, for line-item rows: the row and action are fixed when
    ''' the argument is created.
    ''' </summary>
    Public Class InvoiceLineItemRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InvoiceLineItemRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InvoiceLineItemRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InvoiceLineItemRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class ProfileRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Owning Profile table, captured in the constructor and used for every column access.
        ''' </summary>
        Private tableProfile As ProfileDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfile = CType(Me.Table, ProfileDataTable)
        End Sub

        ''' <summary>
        ''' Turns the InvalidCastException from a DBNull value into a StrongTypingException. Test
        ''' IsProfileIDNull before reading to avoid it.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfile.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Profile' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfile.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ASF is read as a String. A DBNull value throws StrongTypingException rather than
        ''' returning Nothing.
        ''' </summary>
        Public Property ASF() As String
            Get
                Try
                    Return CType(Me(Me.tableProfile.ASFColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASF' in table 'Profile' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull, which IsASFNull reports and which differs from any stored string,
        ''' including a zero-length one.
        ''' </summary>
        Public Sub SetASFNull()
            Me(Me.tableProfile.ASFColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Delegate for Profile row events, carrying the typed argument class below.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    ''' <summary>
    ''' Event arguments for Profile rows, exposing the row and the DataRowAction read-only.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ProfileRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
