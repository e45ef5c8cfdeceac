Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsInvoice (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Invoice table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsInvoice")> _
Partial Public Class dsInvoice
    Inherits Global.System.Data.DataSet

    Private tableInvoice As InvoiceDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsInvoice"
        Me.tableInvoice = New InvoiceDataTable()
        MyBase.Tables.Add(Me.tableInvoice)
    End Sub

    Public ReadOnly Property Invoice() As InvoiceDataTable
        Get
            Return Me.tableInvoice
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsInvoice = CType(MyBase.Clone, dsInvoice)
        cln.tableInvoice = CType(cln.Tables("Invoice"), InvoiceDataTable)
        Return cln
    End Function

    Partial Public Class InvoiceDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnInvoiceDate As Global.System.Data.DataColumn
        Private columnAmountPaid As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnBillToName As Global.System.Data.DataColumn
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
        Private columnPostedBy As Global.System.Data.DataColumn
        Private columnCommunicateWithProfileID As Global.System.Data.DataColumn
        Private columnShowMessage As Global.System.Data.DataColumn
        Private columnShowPayLink As Global.System.Data.DataColumn
        Private columnDisableAccess As Global.System.Data.DataColumn
        Private columnNotificationMessage As Global.System.Data.DataColumn
        Private columnTrackingNumber As Global.System.Data.DataColumn
        Private columnEstimatedCollectionDate As Global.System.Data.DataColumn
        Private columnInvoiceNum As Global.System.Data.DataColumn
        Private columnCurrent As Global.System.Data.DataColumn
        Private column_30 As Global.System.Data.DataColumn
        Private column_60 As Global.System.Data.DataColumn
        Private column_90 As Global.System.Data.DataColumn
        Private column_120 As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Invoice"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property PostedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostedBy
            End Get
        End Property

        Public ReadOnly Property CommunicateWithProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommunicateWithProfileID
            End Get
        End Property

        Public ReadOnly Property ShowMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowMessage
            End Get
        End Property

        Public ReadOnly Property ShowPayLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowPayLink
            End Get
        End Property

        Public ReadOnly Property DisableAccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisableAccess
            End Get
        End Property

        Public ReadOnly Property NotificationMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotificationMessage
            End Get
        End Property

        Public ReadOnly Property TrackingNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrackingNumber
            End Get
        End Property

        Public ReadOnly Property EstimatedCollectionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstimatedCollectionDate
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNum
            End Get
        End Property

        Public ReadOnly Property CurrentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrent
            End Get
        End Property

        Public ReadOnly Property _30Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_30
            End Get
        End Property

        Public ReadOnly Property _60Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_60
            End Get
        End Property

        Public ReadOnly Property _90Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_90
            End Get
        End Property

        Public ReadOnly Property _120Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_120
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As InvoiceRow
            Get
                Return CType(Me.Rows(index), InvoiceRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewInvoiceRow() As InvoiceRow
            Return CType(Me.NewRow, InvoiceRow)
        End Function

        Public Sub RemoveInvoiceRow(ByVal row As InvoiceRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByInvoiceNum(ByVal InvoiceNum As Integer) As InvoiceRow
            Return CType(Me.Rows.Find(New Object() {InvoiceNum}), InvoiceRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InvoiceDataTable = CType(MyBase.Clone, InvoiceDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InvoiceDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnAmountPaid = MyBase.Columns("AmountPaid")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnBillToName = MyBase.Columns("BillToName")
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
            Me.columnPostedBy = MyBase.Columns("PostedBy")
            Me.columnCommunicateWithProfileID = MyBase.Columns("CommunicateWithProfileID")
            Me.columnShowMessage = MyBase.Columns("ShowMessage")
            Me.columnShowPayLink = MyBase.Columns("ShowPayLink")
            Me.columnDisableAccess = MyBase.Columns("DisableAccess")
            Me.columnNotificationMessage = MyBase.Columns("NotificationMessage")
            Me.columnTrackingNumber = MyBase.Columns("TrackingNumber")
            Me.columnEstimatedCollectionDate = MyBase.Columns("EstimatedCollectionDate")
            Me.columnInvoiceNum = MyBase.Columns("InvoiceNum")
            Me.columnCurrent = MyBase.Columns("Current")
            Me.column_30 = MyBase.Columns("30")
            Me.column_60 = MyBase.Columns("60")
            Me.column_90 = MyBase.Columns("90")
            Me.column_120 = MyBase.Columns("120")
        End Sub

        Private Sub InitClass()
            Me.columnInvoiceDate = New Global.System.Data.DataColumn("InvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDate)
            Me.columnAmountPaid = New Global.System.Data.DataColumn("AmountPaid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountPaid)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnBillToName = New Global.System.Data.DataColumn("BillToName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillToName)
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
            Me.columnCollectionRep = New Global.System.Data.DataColumn("CollectionRep", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCollectionRep)
            Me.columnPostedBy = New Global.System.Data.DataColumn("PostedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostedBy)
            Me.columnCommunicateWithProfileID = New Global.System.Data.DataColumn("CommunicateWithProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunicateWithProfileID)
            Me.columnShowMessage = New Global.System.Data.DataColumn("ShowMessage", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowMessage)
            Me.columnShowPayLink = New Global.System.Data.DataColumn("ShowPayLink", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowPayLink)
            Me.columnDisableAccess = New Global.System.Data.DataColumn("DisableAccess", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisableAccess)
            Me.columnNotificationMessage = New Global.System.Data.DataColumn("NotificationMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotificationMessage)
            Me.columnTrackingNumber = New Global.System.Data.DataColumn("TrackingNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrackingNumber)
            Me.columnEstimatedCollectionDate = New Global.System.Data.DataColumn("EstimatedCollectionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstimatedCollectionDate)
            Me.columnInvoiceNum = New Global.System.Data.DataColumn("InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNum)
            Me.columnCurrent = New Global.System.Data.DataColumn("Current", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrent)
            Me.column_30 = New Global.System.Data.DataColumn("30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_30)
            Me.column_60 = New Global.System.Data.DataColumn("60", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_60)
            Me.column_90 = New Global.System.Data.DataColumn("90", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_90)
            Me.column_120 = New Global.System.Data.DataColumn("120", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_120)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnInvoiceNum}, true))
            Me.columnAmountPaid.DefaultValue = CType(0,Double)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnBillToName.DefaultValue = ""
            Me.columnBillToAddress1.DefaultValue = ""
            Me.columnBillToAddress2.DefaultValue = ""
            Me.columnBillToCity.DefaultValue = ""
            Me.columnBillToState.DefaultValue = ""
            Me.columnBillToZip.DefaultValue = ""
            Me.columnBillToZipExt.DefaultValue = ""
            Me.columnShipToName.DefaultValue = ""
            Me.columnShipToAddress1.DefaultValue = ""
            Me.columnShipToAddress2.DefaultValue = ""
            Me.columnShipToCity.DefaultValue = ""
            Me.columnShipToState.DefaultValue = ""
            Me.columnShipToZip.DefaultValue = ""
            Me.columnShipToZipExt.DefaultValue = ""
            Me.columnAttention.DefaultValue = ""
            Me.columnTerms.DefaultValue = ""
            Me.columnPO.DefaultValue = ""
            Me.columnRep.DefaultValue = ""
            Me.columnShipVia.DefaultValue = ""
            Me.columnDiscountType.DefaultValue = ""
            Me.columnDiscountAmount.DefaultValue = CType(0,Double)
            Me.columnTaxType.DefaultValue = ""
            Me.columnTaxAmount.DefaultValue = CType(0,Double)
            Me.columnShippingCost.DefaultValue = CType(0,Double)
            Me.columnTotalCost.DefaultValue = CType(0,Double)
            Me.columnReferenceNum.DefaultValue = ""
            Me.columnMemo.DefaultValue = ""
            Me.columnCustComments.DefaultValue = ""
            Me.columnChangedBy.DefaultValue = ""
            Me.columnPosted.DefaultValue = CType(false,Boolean)
            Me.columnBatch_Creation.DefaultValue = ""
            Me.columnBatch_Posting.DefaultValue = ""
            Me.columnInvoiceSent.DefaultValue = CType(false,Boolean)
            Me.columnSentBy.DefaultValue = ""
            Me.columnCollectionRep.DefaultValue = CType(0,Integer)
            Me.columnPostedBy.DefaultValue = ""
            Me.columnCommunicateWithProfileID.DefaultValue = CType(0,Integer)
            Me.columnShowMessage.DefaultValue = CType(false,Boolean)
            Me.columnShowPayLink.DefaultValue = CType(false,Boolean)
            Me.columnDisableAccess.DefaultValue = CType(false,Boolean)
            Me.columnNotificationMessage.DefaultValue = ""
            Me.columnTrackingNumber.DefaultValue = ""
            Me.columnInvoiceNum.AutoIncrement = true
            Me.columnInvoiceNum.AutoIncrementSeed = -1
            Me.columnInvoiceNum.AutoIncrementStep = -1
            Me.columnInvoiceNum.AllowDBNull = false
            Me.columnCurrent.DefaultValue = ""
            Me.column_30.DefaultValue = ""
            Me.column_60.DefaultValue = ""
            Me.column_90.DefaultValue = ""
            Me.column_120.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InvoiceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InvoiceRow)
        End Function
    End Class

    Partial Public Class InvoiceRow
        Inherits Global.System.Data.DataRow

        Private tableInvoice As InvoiceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoice = CType(Me.Table, InvoiceDataTable)
        End Sub

        Public Property InvoiceDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.InvoiceDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceDate' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.InvoiceDateColumn) = value
            End Set
        End Property

        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceDateColumn)
        End Function

        Public Sub SetInvoiceDateNull()
            Me(Me.tableInvoice.InvoiceDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AmountPaid() As Double
            Get
                Try
                    Return CType(Me(Me.tableInvoice.AmountPaidColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountPaid' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.AmountPaidColumn) = value
            End Set
        End Property

        Public Function IsAmountPaidNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AmountPaidColumn)
        End Function

        Public Sub SetAmountPaidNull()
            Me(Me.tableInvoice.AmountPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableInvoice.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToName() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToName' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToNameColumn) = value
            End Set
        End Property

        Public Function IsBillToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToNameColumn)
        End Function

        Public Sub SetBillToNameNull()
            Me(Me.tableInvoice.BillToNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToAddress1' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToAddress1Column) = value
            End Set
        End Property

        Public Function IsBillToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress1Column)
        End Function

        Public Sub SetBillToAddress1Null()
            Me(Me.tableInvoice.BillToAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToAddress2' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToAddress2Column) = value
            End Set
        End Property

        Public Function IsBillToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToAddress2Column)
        End Function

        Public Sub SetBillToAddress2Null()
            Me(Me.tableInvoice.BillToAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToCity() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToCity' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToCityColumn) = value
            End Set
        End Property

        Public Function IsBillToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToCityColumn)
        End Function

        Public Sub SetBillToCityNull()
            Me(Me.tableInvoice.BillToCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToState() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToState' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToStateColumn) = value
            End Set
        End Property

        Public Function IsBillToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToStateColumn)
        End Function

        Public Sub SetBillToStateNull()
            Me(Me.tableInvoice.BillToStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToZip() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToZip' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToZipColumn) = value
            End Set
        End Property

        Public Function IsBillToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipColumn)
        End Function

        Public Sub SetBillToZipNull()
            Me(Me.tableInvoice.BillToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillToZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.BillToZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillToZipExt' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.BillToZipExtColumn) = value
            End Set
        End Property

        Public Function IsBillToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.BillToZipExtColumn)
        End Function

        Public Sub SetBillToZipExtNull()
            Me(Me.tableInvoice.BillToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToName() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToName' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToNameColumn) = value
            End Set
        End Property

        Public Function IsShipToNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToNameColumn)
        End Function

        Public Sub SetShipToNameNull()
            Me(Me.tableInvoice.ShipToNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToAddress1' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToAddress1Column) = value
            End Set
        End Property

        Public Function IsShipToAddress1Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress1Column)
        End Function

        Public Sub SetShipToAddress1Null()
            Me(Me.tableInvoice.ShipToAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToAddress2' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToAddress2Column) = value
            End Set
        End Property

        Public Function IsShipToAddress2Null() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToAddress2Column)
        End Function

        Public Sub SetShipToAddress2Null()
            Me(Me.tableInvoice.ShipToAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToCity() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToCity' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToCityColumn) = value
            End Set
        End Property

        Public Function IsShipToCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToCityColumn)
        End Function

        Public Sub SetShipToCityNull()
            Me(Me.tableInvoice.ShipToCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToState() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToState' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToStateColumn) = value
            End Set
        End Property

        Public Function IsShipToStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToStateColumn)
        End Function

        Public Sub SetShipToStateNull()
            Me(Me.tableInvoice.ShipToStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToZip() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToZip' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToZipColumn) = value
            End Set
        End Property

        Public Function IsShipToZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipColumn)
        End Function

        Public Sub SetShipToZipNull()
            Me(Me.tableInvoice.ShipToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipToZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipToZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipToZipExt' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipToZipExtColumn) = value
            End Set
        End Property

        Public Function IsShipToZipExtNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipToZipExtColumn)
        End Function

        Public Sub SetShipToZipExtNull()
            Me(Me.tableInvoice.ShipToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Attention() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.AttentionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attention' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.AttentionColumn) = value
            End Set
        End Property

        Public Function IsAttentionNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.AttentionColumn)
        End Function

        Public Sub SetAttentionNull()
            Me(Me.tableInvoice.AttentionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateDue() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DateDueColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateDue' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DateDueColumn) = value
            End Set
        End Property

        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableInvoice.DateDueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Terms() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.TermsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Terms' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.TermsColumn) = value
            End Set
        End Property

        Public Function IsTermsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TermsColumn)
        End Function

        Public Sub SetTermsNull()
            Me(Me.tableInvoice.TermsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PO() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.POColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PO' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.POColumn) = value
            End Set
        End Property

        Public Function IsPONull() As Boolean
            Return Me.IsNull(Me.tableInvoice.POColumn)
        End Function

        Public Sub SetPONull()
            Me(Me.tableInvoice.POColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Rep() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.RepColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rep' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.RepColumn) = value
            End Set
        End Property

        Public Function IsRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.RepColumn)
        End Function

        Public Sub SetRepNull()
            Me(Me.tableInvoice.RepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShipVia() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShipViaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipVia' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShipViaColumn) = value
            End Set
        End Property

        Public Function IsShipViaNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShipViaColumn)
        End Function

        Public Sub SetShipViaNull()
            Me(Me.tableInvoice.ShipViaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DiscountType() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DiscountTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountType' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DiscountTypeColumn) = value
            End Set
        End Property

        Public Function IsDiscountTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountTypeColumn)
        End Function

        Public Sub SetDiscountTypeNull()
            Me(Me.tableInvoice.DiscountTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DiscountAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DiscountAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountAmount' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DiscountAmountColumn) = value
            End Set
        End Property

        Public Function IsDiscountAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DiscountAmountColumn)
        End Function

        Public Sub SetDiscountAmountNull()
            Me(Me.tableInvoice.DiscountAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TaxType() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.TaxTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxType' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.TaxTypeColumn) = value
            End Set
        End Property

        Public Function IsTaxTypeNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxTypeColumn)
        End Function

        Public Sub SetTaxTypeNull()
            Me(Me.tableInvoice.TaxTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TaxAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableInvoice.TaxAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAmount' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.TaxAmountColumn) = value
            End Set
        End Property

        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TaxAmountColumn)
        End Function

        Public Sub SetTaxAmountNull()
            Me(Me.tableInvoice.TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShippingCost() As Double
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShippingCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingCost' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShippingCostColumn) = value
            End Set
        End Property

        Public Function IsShippingCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShippingCostColumn)
        End Function

        Public Sub SetShippingCostNull()
            Me(Me.tableInvoice.ShippingCostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TotalCost() As Double
            Get
                Try
                    Return CType(Me(Me.tableInvoice.TotalCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalCost' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.TotalCostColumn) = value
            End Set
        End Property

        Public Function IsTotalCostNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TotalCostColumn)
        End Function

        Public Sub SetTotalCostNull()
            Me(Me.tableInvoice.TotalCostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReferenceNum() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ReferenceNumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReferenceNum' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ReferenceNumColumn) = value
            End Set
        End Property

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.tableInvoice.ReferenceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.MemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Memo' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.MemoColumn) = value
            End Set
        End Property

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.tableInvoice.MemoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CustComments() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.CustCommentsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustComments' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.CustCommentsColumn) = value
            End Set
        End Property

        Public Function IsCustCommentsNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CustCommentsColumn)
        End Function

        Public Sub SetCustCommentsNull()
            Me(Me.tableInvoice.CustCommentsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableInvoice.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableInvoice.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableInvoice.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Posted() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableInvoice.PostedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Posted' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.PostedColumn) = value
            End Set
        End Property

        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableInvoice.PostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DatePosted() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DatePostedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatePosted' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DatePostedColumn) = value
            End Set
        End Property

        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.tableInvoice.DatePostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Batch_Creation() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.Batch_CreationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Batch_Creation' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.Batch_CreationColumn) = value
            End Set
        End Property

        Public Function IsBatch_CreationNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_CreationColumn)
        End Function

        Public Sub SetBatch_CreationNull()
            Me(Me.tableInvoice.Batch_CreationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Batch_Posting() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.Batch_PostingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Batch_Posting' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.Batch_PostingColumn) = value
            End Set
        End Property

        Public Function IsBatch_PostingNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.Batch_PostingColumn)
        End Function

        Public Sub SetBatch_PostingNull()
            Me(Me.tableInvoice.Batch_PostingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvoiceSent() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableInvoice.InvoiceSentColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceSent' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.InvoiceSentColumn) = value
            End Set
        End Property

        Public Function IsInvoiceSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceSentColumn)
        End Function

        Public Sub SetInvoiceSentNull()
            Me(Me.tableInvoice.InvoiceSentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateSent() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DateSentColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateSent' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DateSentColumn) = value
            End Set
        End Property

        Public Function IsDateSentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DateSentColumn)
        End Function

        Public Sub SetDateSentNull()
            Me(Me.tableInvoice.DateSentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SentBy() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.SentByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SentBy' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.SentByColumn) = value
            End Set
        End Property

        Public Function IsSentByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.SentByColumn)
        End Function

        Public Sub SetSentByNull()
            Me(Me.tableInvoice.SentByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CollectionRep() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoice.CollectionRepColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CollectionRep' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.CollectionRepColumn) = value
            End Set
        End Property

        Public Function IsCollectionRepNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CollectionRepColumn)
        End Function

        Public Sub SetCollectionRepNull()
            Me(Me.tableInvoice.CollectionRepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PostedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.PostedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PostedBy' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.PostedByColumn) = value
            End Set
        End Property

        Public Function IsPostedByNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.PostedByColumn)
        End Function

        Public Sub SetPostedByNull()
            Me(Me.tableInvoice.PostedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CommunicateWithProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoice.CommunicateWithProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommunicateWithProfileID' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.CommunicateWithProfileIDColumn) = value
            End Set
        End Property

        Public Function IsCommunicateWithProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CommunicateWithProfileIDColumn)
        End Function

        Public Sub SetCommunicateWithProfileIDNull()
            Me(Me.tableInvoice.CommunicateWithProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowMessage() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShowMessageColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowMessage' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShowMessageColumn) = value
            End Set
        End Property

        Public Function IsShowMessageNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShowMessageColumn)
        End Function

        Public Sub SetShowMessageNull()
            Me(Me.tableInvoice.ShowMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowPayLink() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableInvoice.ShowPayLinkColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowPayLink' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.ShowPayLinkColumn) = value
            End Set
        End Property

        Public Function IsShowPayLinkNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.ShowPayLinkColumn)
        End Function

        Public Sub SetShowPayLinkNull()
            Me(Me.tableInvoice.ShowPayLinkColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DisableAccess() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableInvoice.DisableAccessColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisableAccess' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.DisableAccessColumn) = value
            End Set
        End Property

        Public Function IsDisableAccessNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.DisableAccessColumn)
        End Function

        Public Sub SetDisableAccessNull()
            Me(Me.tableInvoice.DisableAccessColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NotificationMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.NotificationMessageColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotificationMessage' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.NotificationMessageColumn) = value
            End Set
        End Property

        Public Function IsNotificationMessageNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.NotificationMessageColumn)
        End Function

        Public Sub SetNotificationMessageNull()
            Me(Me.tableInvoice.NotificationMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TrackingNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.TrackingNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrackingNumber' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.TrackingNumberColumn) = value
            End Set
        End Property

        Public Function IsTrackingNumberNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.TrackingNumberColumn)
        End Function

        Public Sub SetTrackingNumberNull()
            Me(Me.tableInvoice.TrackingNumberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EstimatedCollectionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableInvoice.EstimatedCollectionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstimatedCollectionDate' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.EstimatedCollectionDateColumn) = value
            End Set
        End Property

        Public Function IsEstimatedCollectionDateNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.EstimatedCollectionDateColumn)
        End Function

        Public Sub SetEstimatedCollectionDateNull()
            Me(Me.tableInvoice.EstimatedCollectionDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvoiceNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInvoice.InvoiceNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNum' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableInvoice.InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Current() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice.CurrentColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Current' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice.CurrentColumn) = value
            End Set
        End Property

        Public Function IsCurrentNull() As Boolean
            Return Me.IsNull(Me.tableInvoice.CurrentColumn)
        End Function

        Public Sub SetCurrentNull()
            Me(Me.tableInvoice.CurrentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property _30() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice._30Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '_30' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice._30Column) = value
            End Set
        End Property

        Public Function Is_30Null() As Boolean
            Return Me.IsNull(Me.tableInvoice._30Column)
        End Function

        Public Sub Set_30Null()
            Me(Me.tableInvoice._30Column) = Global.System.Convert.DBNull
        End Sub

        Public Property _60() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice._60Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '_60' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice._60Column) = value
            End Set
        End Property

        Public Function Is_60Null() As Boolean
            Return Me.IsNull(Me.tableInvoice._60Column)
        End Function

        Public Sub Set_60Null()
            Me(Me.tableInvoice._60Column) = Global.System.Convert.DBNull
        End Sub

        Public Property _90() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice._90Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '_90' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice._90Column) = value
            End Set
        End Property

        Public Function Is_90Null() As Boolean
            Return Me.IsNull(Me.tableInvoice._90Column)
        End Function

        Public Sub Set_90Null()
            Me(Me.tableInvoice._90Column) = Global.System.Convert.DBNull
        End Sub

        Public Property _120() As String
            Get
                Try
                    Return CType(Me(Me.tableInvoice._120Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '_120' in table 'Invoice' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoice._120Column) = value
            End Set
        End Property

        Public Function Is_120Null() As Boolean
            Return Me.IsNull(Me.tableInvoice._120Column)
        End Function

        Public Sub Set_120Null()
            Me(Me.tableInvoice._120Column) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
