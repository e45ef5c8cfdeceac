Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsBilling (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Billing table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBilling")> _
Partial Public Class dsBilling
    Inherits Global.System.Data.DataSet

    Private tableBilling As BillingDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBilling"
        Me.tableBilling = New BillingDataTable()
        MyBase.Tables.Add(Me.tableBilling)
    End Sub

    Public ReadOnly Property Billing() As BillingDataTable
        Get
            Return Me.tableBilling
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsBilling = CType(MyBase.Clone, dsBilling)
        cln.tableBilling = CType(cln.Tables("Billing"), BillingDataTable)
        Return cln
    End Function

    Partial Public Class BillingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnInactive As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnDateInactive As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnAnchorMonth As Global.System.Data.DataColumn
        Private columnRevenueItem As Global.System.Data.DataColumn
        Private columnQuantity As Global.System.Data.DataColumn
        Private columnUnitPrice As Global.System.Data.DataColumn
        Private columnBasePrice As Global.System.Data.DataColumn
        Private columnFlatFee As Global.System.Data.DataColumn
        Private columnBillingCycle As Global.System.Data.DataColumn
        Private columnAmountPerCycle As Global.System.Data.DataColumn
        Private columnYearlyAmount As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnStartingYear As Global.System.Data.DataColumn
        Private columnSoldBy As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnOptions As Global.System.Data.DataColumn
        Private columnTaxable As Global.System.Data.DataColumn
        Private columnInvoiceSeparately As Global.System.Data.DataColumn
        Private columnItemNum As Global.System.Data.DataColumn
        Private columnBillManually As Global.System.Data.DataColumn
        Private columnAnchorDay As Global.System.Data.DataColumn
        Private columnServicePeriod_StartPeriodDay As Global.System.Data.DataColumn
        Private columnServicePeriod_EndPeriodDay As Global.System.Data.DataColumn
        Private columnApplyDateDay As Global.System.Data.DataColumn
        Private columnBillingExpires As Global.System.Data.DataColumn
        Private columnBillingExpireDate As Global.System.Data.DataColumn
        Private columnAttention As Global.System.Data.DataColumn
        Private columnContract As Global.System.Data.DataColumn
        Private columnFairShare As Global.System.Data.DataColumn
        Private columnPledgeID As Global.System.Data.DataColumn
        Private columnBTName As Global.System.Data.DataColumn
        Private columnBTAddress1 As Global.System.Data.DataColumn
        Private columnBTAddress2 As Global.System.Data.DataColumn
        Private columnBTCity As Global.System.Data.DataColumn
        Private columnBTState As Global.System.Data.DataColumn
        Private columnBTZip As Global.System.Data.DataColumn
        Private columnBTZipExt As Global.System.Data.DataColumn
        Private columnSTName As Global.System.Data.DataColumn
        Private columnSTAddress1 As Global.System.Data.DataColumn
        Private columnSTAddress2 As Global.System.Data.DataColumn
        Private columnSTCity As Global.System.Data.DataColumn
        Private columnSTState As Global.System.Data.DataColumn
        Private columnSTZip As Global.System.Data.DataColumn
        Private columnSTZipExt As Global.System.Data.DataColumn
        Private columnCommunicateWithProfileID As Global.System.Data.DataColumn
        Private columnIsARB As Global.System.Data.DataColumn
        Private columnARBID As Global.System.Data.DataColumn
        Private columnBillingID As Global.System.Data.DataColumn
        Private columnEND As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Billing"
            Me.InitClass()
        End Sub

        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInactive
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

        Public ReadOnly Property DateInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateInactive
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property AnchorMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnchorMonth
            End Get
        End Property

        Public ReadOnly Property RevenueItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenueItem
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property UnitPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitPrice
            End Get
        End Property

        Public ReadOnly Property BasePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasePrice
            End Get
        End Property

        Public ReadOnly Property FlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlatFee
            End Get
        End Property

        Public ReadOnly Property BillingCycleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingCycle
            End Get
        End Property

        Public ReadOnly Property AmountPerCycleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountPerCycle
            End Get
        End Property

        Public ReadOnly Property YearlyAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearlyAmount
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property StartingYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartingYear
            End Get
        End Property

        Public ReadOnly Property SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldBy
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property OptionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptions
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxable
            End Get
        End Property

        Public ReadOnly Property InvoiceSeparatelyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceSeparately
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemNum
            End Get
        End Property

        Public ReadOnly Property BillManuallyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillManually
            End Get
        End Property

        Public ReadOnly Property AnchorDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnchorDay
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_StartPeriodDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicePeriod_StartPeriodDay
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_EndPeriodDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicePeriod_EndPeriodDay
            End Get
        End Property

        Public ReadOnly Property ApplyDateDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplyDateDay
            End Get
        End Property

        Public ReadOnly Property BillingExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingExpires
            End Get
        End Property

        Public ReadOnly Property BillingExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingExpireDate
            End Get
        End Property

        Public ReadOnly Property AttentionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttention
            End Get
        End Property

        Public ReadOnly Property ContractColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContract
            End Get
        End Property

        Public ReadOnly Property FairShareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFairShare
            End Get
        End Property

        Public ReadOnly Property PledgeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPledgeID
            End Get
        End Property

        Public ReadOnly Property BTNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTName
            End Get
        End Property

        Public ReadOnly Property BTAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTAddress1
            End Get
        End Property

        Public ReadOnly Property BTAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTAddress2
            End Get
        End Property

        Public ReadOnly Property BTCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTCity
            End Get
        End Property

        Public ReadOnly Property BTStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTState
            End Get
        End Property

        Public ReadOnly Property BTZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTZip
            End Get
        End Property

        Public ReadOnly Property BTZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTZipExt
            End Get
        End Property

        Public ReadOnly Property STNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTName
            End Get
        End Property

        Public ReadOnly Property STAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAddress1
            End Get
        End Property

        Public ReadOnly Property STAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAddress2
            End Get
        End Property

        Public ReadOnly Property STCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTCity
            End Get
        End Property

        Public ReadOnly Property STStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTState
            End Get
        End Property

        Public ReadOnly Property STZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTZip
            End Get
        End Property

        Public ReadOnly Property STZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTZipExt
            End Get
        End Property

        Public ReadOnly Property CommunicateWithProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommunicateWithProfileID
            End Get
        End Property

        Public ReadOnly Property IsARBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsARB
            End Get
        End Property

        Public ReadOnly Property ARBIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARBID
            End Get
        End Property

        Public ReadOnly Property BillingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingID
            End Get
        End Property

        Public ReadOnly Property ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEND
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As BillingRow
            Get
                Return CType(Me.Rows(index), BillingRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddBillingRow(ByVal row As BillingRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewBillingRow() As BillingRow
            Return CType(Me.NewRow, BillingRow)
        End Function

        Public Sub RemoveBillingRow(ByVal row As BillingRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByBillingID(ByVal BillingID As Integer) As BillingRow
            Return CType(Me.Rows.Find(New Object() {BillingID}), BillingRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BillingDataTable = CType(MyBase.Clone, BillingDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BillingDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnDateInactive = MyBase.Columns("DateInactive")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnAnchorMonth = MyBase.Columns("AnchorMonth")
            Me.columnRevenueItem = MyBase.Columns("RevenueItem")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnUnitPrice = MyBase.Columns("UnitPrice")
            Me.columnBasePrice = MyBase.Columns("BasePrice")
            Me.columnFlatFee = MyBase.Columns("FlatFee")
            Me.columnBillingCycle = MyBase.Columns("BillingCycle")
            Me.columnAmountPerCycle = MyBase.Columns("AmountPerCycle")
            Me.columnYearlyAmount = MyBase.Columns("YearlyAmount")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnStartingYear = MyBase.Columns("StartingYear")
            Me.columnSoldBy = MyBase.Columns("SoldBy")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnOptions = MyBase.Columns("Options")
            Me.columnTaxable = MyBase.Columns("Taxable")
            Me.columnInvoiceSeparately = MyBase.Columns("InvoiceSeparately")
            Me.columnItemNum = MyBase.Columns("ItemNum")
            Me.columnBillManually = MyBase.Columns("BillManually")
            Me.columnAnchorDay = MyBase.Columns("AnchorDay")
            Me.columnServicePeriod_StartPeriodDay = MyBase.Columns("ServicePeriod_StartPeriodDay")
            Me.columnServicePeriod_EndPeriodDay = MyBase.Columns("ServicePeriod_EndPeriodDay")
            Me.columnApplyDateDay = MyBase.Columns("ApplyDateDay")
            Me.columnBillingExpires = MyBase.Columns("BillingExpires")
            Me.columnBillingExpireDate = MyBase.Columns("BillingExpireDate")
            Me.columnAttention = MyBase.Columns("Attention")
            Me.columnContract = MyBase.Columns("Contract")
            Me.columnFairShare = MyBase.Columns("FairShare")
            Me.columnPledgeID = MyBase.Columns("PledgeID")
            Me.columnBTName = MyBase.Columns("BTName")
            Me.columnBTAddress1 = MyBase.Columns("BTAddress1")
            Me.columnBTAddress2 = MyBase.Columns("BTAddress2")
            Me.columnBTCity = MyBase.Columns("BTCity")
            Me.columnBTState = MyBase.Columns("BTState")
            Me.columnBTZip = MyBase.Columns("BTZip")
            Me.columnBTZipExt = MyBase.Columns("BTZipExt")
            Me.columnSTName = MyBase.Columns("STName")
            Me.columnSTAddress1 = MyBase.Columns("STAddress1")
            Me.columnSTAddress2 = MyBase.Columns("STAddress2")
            Me.columnSTCity = MyBase.Columns("STCity")
            Me.columnSTState = MyBase.Columns("STState")
            Me.columnSTZip = MyBase.Columns("STZip")
            Me.columnSTZipExt = MyBase.Columns("STZipExt")
            Me.columnCommunicateWithProfileID = MyBase.Columns("CommunicateWithProfileID")
            Me.columnIsARB = MyBase.Columns("IsARB")
            Me.columnARBID = MyBase.Columns("ARBID")
            Me.columnBillingID = MyBase.Columns("BillingID")
            Me.columnEND = MyBase.Columns("END")
        End Sub

        Private Sub InitClass()
            Me.columnInactive = New Global.System.Data.DataColumn("Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnDateInactive = New Global.System.Data.DataColumn("DateInactive", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateInactive)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnAnchorMonth = New Global.System.Data.DataColumn("AnchorMonth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnchorMonth)
            Me.columnRevenueItem = New Global.System.Data.DataColumn("RevenueItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevenueItem)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnUnitPrice = New Global.System.Data.DataColumn("UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitPrice)
            Me.columnBasePrice = New Global.System.Data.DataColumn("BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasePrice)
            Me.columnFlatFee = New Global.System.Data.DataColumn("FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlatFee)
            Me.columnBillingCycle = New Global.System.Data.DataColumn("BillingCycle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingCycle)
            Me.columnAmountPerCycle = New Global.System.Data.DataColumn("AmountPerCycle", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountPerCycle)
            Me.columnYearlyAmount = New Global.System.Data.DataColumn("YearlyAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearlyAmount)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnStartingYear = New Global.System.Data.DataColumn("StartingYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartingYear)
            Me.columnSoldBy = New Global.System.Data.DataColumn("SoldBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldBy)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnOptions = New Global.System.Data.DataColumn("Options", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptions)
            Me.columnTaxable = New Global.System.Data.DataColumn("Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxable)
            Me.columnInvoiceSeparately = New Global.System.Data.DataColumn("InvoiceSeparately", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceSeparately)
            Me.columnItemNum = New Global.System.Data.DataColumn("ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNum)
            Me.columnBillManually = New Global.System.Data.DataColumn("BillManually", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillManually)
            Me.columnAnchorDay = New Global.System.Data.DataColumn("AnchorDay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnchorDay)
            Me.columnServicePeriod_StartPeriodDay = New Global.System.Data.DataColumn("ServicePeriod_StartPeriodDay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServicePeriod_StartPeriodDay)
            Me.columnServicePeriod_EndPeriodDay = New Global.System.Data.DataColumn("ServicePeriod_EndPeriodDay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServicePeriod_EndPeriodDay)
            Me.columnApplyDateDay = New Global.System.Data.DataColumn("ApplyDateDay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplyDateDay)
            Me.columnBillingExpires = New Global.System.Data.DataColumn("BillingExpires", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingExpires)
            Me.columnBillingExpireDate = New Global.System.Data.DataColumn("BillingExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingExpireDate)
            Me.columnAttention = New Global.System.Data.DataColumn("Attention", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttention)
            Me.columnContract = New Global.System.Data.DataColumn("Contract", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContract)
            Me.columnFairShare = New Global.System.Data.DataColumn("FairShare", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFairShare)
            Me.columnPledgeID = New Global.System.Data.DataColumn("PledgeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPledgeID)
            Me.columnBTName = New Global.System.Data.DataColumn("BTName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTName)
            Me.columnBTAddress1 = New Global.System.Data.DataColumn("BTAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTAddress1)
            Me.columnBTAddress2 = New Global.System.Data.DataColumn("BTAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTAddress2)
            Me.columnBTCity = New Global.System.Data.DataColumn("BTCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTCity)
            Me.columnBTState = New Global.System.Data.DataColumn("BTState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTState)
            Me.columnBTZip = New Global.System.Data.DataColumn("BTZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTZip)
            Me.columnBTZipExt = New Global.System.Data.DataColumn("BTZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBTZipExt)
            Me.columnSTName = New Global.System.Data.DataColumn("STName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTName)
            Me.columnSTAddress1 = New Global.System.Data.DataColumn("STAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAddress1)
            Me.columnSTAddress2 = New Global.System.Data.DataColumn("STAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAddress2)
            Me.columnSTCity = New Global.System.Data.DataColumn("STCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTCity)
            Me.columnSTState = New Global.System.Data.DataColumn("STState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTState)
            Me.columnSTZip = New Global.System.Data.DataColumn("STZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTZip)
            Me.columnSTZipExt = New Global.System.Data.DataColumn("STZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTZipExt)
            Me.columnCommunicateWithProfileID = New Global.System.Data.DataColumn("CommunicateWithProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunicateWithProfileID)
            Me.columnIsARB = New Global.System.Data.DataColumn("IsARB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsARB)
            Me.columnARBID = New Global.System.Data.DataColumn("ARBID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARBID)
            Me.columnBillingID = New Global.System.Data.DataColumn("BillingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingID)
            Me.columnEND = New Global.System.Data.DataColumn("END", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEND)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBillingID}, true))
            Me.columnInactive.DefaultValue = CType(false,Boolean)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnAnchorMonth.DefaultValue = CType(0,Integer)
            Me.columnRevenueItem.DefaultValue = ""
            Me.columnQuantity.DefaultValue = CType(0,Double)
            Me.columnUnitPrice.DefaultValue = CType(0,Double)
            Me.columnBasePrice.DefaultValue = CType(0,Double)
            Me.columnFlatFee.DefaultValue = CType(0,Double)
            Me.columnBillingCycle.DefaultValue = ""
            Me.columnAmountPerCycle.DefaultValue = CType(0,Double)
            Me.columnYearlyAmount.DefaultValue = CType(0,Double)
            Me.columnNotes.DefaultValue = ""
            Me.columnStartingYear.DefaultValue = CType(0,Integer)
            Me.columnSoldBy.DefaultValue = CType(0,Integer)
            Me.columnDescr.DefaultValue = ""
            Me.columnOptions.DefaultValue = ""
            Me.columnTaxable.DefaultValue = CType(false,Boolean)
            Me.columnInvoiceSeparately.DefaultValue = CType(false,Boolean)
            Me.columnItemNum.DefaultValue = CType(0,Integer)
            Me.columnBillManually.DefaultValue = CType(false,Boolean)
            Me.columnAnchorDay.DefaultValue = CType(0,Integer)
            Me.columnServicePeriod_StartPeriodDay.DefaultValue = CType(0,Integer)
            Me.columnServicePeriod_EndPeriodDay.DefaultValue = CType(0,Integer)
            Me.columnApplyDateDay.DefaultValue = CType(0,Integer)
            Me.columnBillingExpires.DefaultValue = CType(false,Boolean)
            Me.columnAttention.DefaultValue = ""
            Me.columnContract.DefaultValue = ""
            Me.columnFairShare.DefaultValue = ""
            Me.columnPledgeID.DefaultValue = CType(0,Integer)
            Me.columnBTName.DefaultValue = ""
            Me.columnBTAddress1.DefaultValue = ""
            Me.columnBTAddress2.DefaultValue = ""
            Me.columnBTCity.DefaultValue = ""
            Me.columnBTState.DefaultValue = ""
            Me.columnBTZip.DefaultValue = ""
            Me.columnBTZipExt.DefaultValue = ""
            Me.columnSTName.DefaultValue = ""
            Me.columnSTAddress1.DefaultValue = ""
            Me.columnSTAddress2.DefaultValue = ""
            Me.columnSTCity.DefaultValue = ""
            Me.columnSTState.DefaultValue = ""
            Me.columnSTZip.DefaultValue = ""
            Me.columnSTZipExt.DefaultValue = ""
            Me.columnCommunicateWithProfileID.DefaultValue = CType(0,Integer)
            Me.columnIsARB.DefaultValue = CType(false,Boolean)
            Me.columnARBID.DefaultValue = CType(0,Integer)
            Me.columnBillingID.AutoIncrement = true
            Me.columnBillingID.AutoIncrementSeed = -1
            Me.columnBillingID.AutoIncrementStep = -1
            Me.columnBillingID.AllowDBNull = false
            Me.columnEND.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BillingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BillingRow)
        End Function
    End Class

    Partial Public Class BillingRow
        Inherits Global.System.Data.DataRow

        Private tableBilling As BillingDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBilling = CType(Me.Table, BillingDataTable)
        End Sub

        Public Property Inactive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.InactiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inactive' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableBilling.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableBilling.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableBilling.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableBilling.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableBilling.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateInactive() As Date
            Get
                Try
                    Return CType(Me(Me.tableBilling.DateInactiveColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateInactive' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableBilling.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableBilling.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AnchorMonth() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.AnchorMonthColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnchorMonth' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.AnchorMonthColumn) = value
            End Set
        End Property

        Public Function IsAnchorMonthNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AnchorMonthColumn)
        End Function

        Public Sub SetAnchorMonthNull()
            Me(Me.tableBilling.AnchorMonthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RevenueItem() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.RevenueItemColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RevenueItem' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.RevenueItemColumn) = value
            End Set
        End Property

        Public Function IsRevenueItemNull() As Boolean
            Return Me.IsNull(Me.tableBilling.RevenueItemColumn)
        End Function

        Public Sub SetRevenueItemNull()
            Me(Me.tableBilling.RevenueItemColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Quantity() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.QuantityColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableBilling.QuantityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UnitPrice() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.UnitPriceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitPrice' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.UnitPriceColumn) = value
            End Set
        End Property

        Public Function IsUnitPriceNull() As Boolean
            Return Me.IsNull(Me.tableBilling.UnitPriceColumn)
        End Function

        Public Sub SetUnitPriceNull()
            Me(Me.tableBilling.UnitPriceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BasePrice() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.BasePriceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BasePrice' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BasePriceColumn) = value
            End Set
        End Property

        Public Function IsBasePriceNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BasePriceColumn)
        End Function

        Public Sub SetBasePriceNull()
            Me(Me.tableBilling.BasePriceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FlatFee() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.FlatFeeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FlatFee' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.FlatFeeColumn) = value
            End Set
        End Property

        Public Function IsFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableBilling.FlatFeeColumn)
        End Function

        Public Sub SetFlatFeeNull()
            Me(Me.tableBilling.FlatFeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingCycle() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BillingCycleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingCycle' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BillingCycleColumn) = value
            End Set
        End Property

        Public Function IsBillingCycleNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingCycleColumn)
        End Function

        Public Sub SetBillingCycleNull()
            Me(Me.tableBilling.BillingCycleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AmountPerCycle() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.AmountPerCycleColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountPerCycle' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.AmountPerCycleColumn) = value
            End Set
        End Property

        Public Function IsAmountPerCycleNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AmountPerCycleColumn)
        End Function

        Public Sub SetAmountPerCycleNull()
            Me(Me.tableBilling.AmountPerCycleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property YearlyAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableBilling.YearlyAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearlyAmount' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.YearlyAmountColumn) = value
            End Set
        End Property

        Public Function IsYearlyAmountNull() As Boolean
            Return Me.IsNull(Me.tableBilling.YearlyAmountColumn)
        End Function

        Public Sub SetYearlyAmountNull()
            Me(Me.tableBilling.YearlyAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableBilling.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableBilling.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableBilling.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableBilling.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StartingYear() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.StartingYearColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartingYear' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.StartingYearColumn) = value
            End Set
        End Property

        Public Function IsStartingYearNull() As Boolean
            Return Me.IsNull(Me.tableBilling.StartingYearColumn)
        End Function

        Public Sub SetStartingYearNull()
            Me(Me.tableBilling.StartingYearColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SoldBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.SoldByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldBy' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableBilling.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableBilling.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableBilling.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Options() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.OptionsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Options' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.OptionsColumn) = value
            End Set
        End Property

        Public Function IsOptionsNull() As Boolean
            Return Me.IsNull(Me.tableBilling.OptionsColumn)
        End Function

        Public Sub SetOptionsNull()
            Me(Me.tableBilling.OptionsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Taxable() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.TaxableColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taxable' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.TaxableColumn) = value
            End Set
        End Property

        Public Function IsTaxableNull() As Boolean
            Return Me.IsNull(Me.tableBilling.TaxableColumn)
        End Function

        Public Sub SetTaxableNull()
            Me(Me.tableBilling.TaxableColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvoiceSeparately() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.InvoiceSeparatelyColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceSeparately' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.InvoiceSeparatelyColumn) = value
            End Set
        End Property

        Public Function IsInvoiceSeparatelyNull() As Boolean
            Return Me.IsNull(Me.tableBilling.InvoiceSeparatelyColumn)
        End Function

        Public Sub SetInvoiceSeparatelyNull()
            Me(Me.tableBilling.InvoiceSeparatelyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ItemNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNum' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableBilling.ItemNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillManually() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.BillManuallyColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillManually' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BillManuallyColumn) = value
            End Set
        End Property

        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableBilling.BillManuallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AnchorDay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.AnchorDayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnchorDay' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.AnchorDayColumn) = value
            End Set
        End Property

        Public Function IsAnchorDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AnchorDayColumn)
        End Function

        Public Sub SetAnchorDayNull()
            Me(Me.tableBilling.AnchorDayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_StartPeriodDay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServicePeriod_StartPeriodDay' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_StartPeriodDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ServicePeriod_StartPeriodDayColumn)
        End Function

        Public Sub SetServicePeriod_StartPeriodDayNull()
            Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_EndPeriodDay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServicePeriod_EndPeriodDay' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_EndPeriodDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ServicePeriod_EndPeriodDayColumn)
        End Function

        Public Sub SetServicePeriod_EndPeriodDayNull()
            Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ApplyDateDay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ApplyDateDayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApplyDateDay' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ApplyDateDayColumn) = value
            End Set
        End Property

        Public Function IsApplyDateDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ApplyDateDayColumn)
        End Function

        Public Sub SetApplyDateDayNull()
            Me(Me.tableBilling.ApplyDateDayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingExpires() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.BillingExpiresColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingExpires' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BillingExpiresColumn) = value
            End Set
        End Property

        Public Function IsBillingExpiresNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingExpiresColumn)
        End Function

        Public Sub SetBillingExpiresNull()
            Me(Me.tableBilling.BillingExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingExpireDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableBilling.BillingExpireDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingExpireDate' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BillingExpireDateColumn) = value
            End Set
        End Property

        Public Function IsBillingExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingExpireDateColumn)
        End Function

        Public Sub SetBillingExpireDateNull()
            Me(Me.tableBilling.BillingExpireDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Attention() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.AttentionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attention' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.AttentionColumn) = value
            End Set
        End Property

        Public Function IsAttentionNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AttentionColumn)
        End Function

        Public Sub SetAttentionNull()
            Me(Me.tableBilling.AttentionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Contract() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.ContractColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contract' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ContractColumn) = value
            End Set
        End Property

        Public Function IsContractNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ContractColumn)
        End Function

        Public Sub SetContractNull()
            Me(Me.tableBilling.ContractColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FairShare() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.FairShareColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FairShare' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.FairShareColumn) = value
            End Set
        End Property

        Public Function IsFairShareNull() As Boolean
            Return Me.IsNull(Me.tableBilling.FairShareColumn)
        End Function

        Public Sub SetFairShareNull()
            Me(Me.tableBilling.FairShareColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PledgeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.PledgeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PledgeID' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.PledgeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.PledgeIDColumn)
        End Function

        Public Sub SetPledgeIDNull()
            Me(Me.tableBilling.PledgeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BTName() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTName' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTNameColumn) = value
            End Set
        End Property

        Public Function IsBTNameNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTNameColumn)
        End Function

        Public Sub SetBTNameNull()
            Me(Me.tableBilling.BTNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BTAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTAddress1' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTAddress1Column) = value
            End Set
        End Property

        Public Function IsBTAddress1Null() As Boolean
            Return Me.IsNull(Me.tableBilling.BTAddress1Column)
        End Function

        Public Sub SetBTAddress1Null()
            Me(Me.tableBilling.BTAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property BTAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTAddress2' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTAddress2Column) = value
            End Set
        End Property

        Public Function IsBTAddress2Null() As Boolean
            Return Me.IsNull(Me.tableBilling.BTAddress2Column)
        End Function

        Public Sub SetBTAddress2Null()
            Me(Me.tableBilling.BTAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property BTCity() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTCity' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTCityColumn) = value
            End Set
        End Property

        Public Function IsBTCityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTCityColumn)
        End Function

        Public Sub SetBTCityNull()
            Me(Me.tableBilling.BTCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BTState() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTState' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTStateColumn) = value
            End Set
        End Property

        Public Function IsBTStateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTStateColumn)
        End Function

        Public Sub SetBTStateNull()
            Me(Me.tableBilling.BTStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BTZip() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTZip' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTZipColumn) = value
            End Set
        End Property

        Public Function IsBTZipNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTZipColumn)
        End Function

        Public Sub SetBTZipNull()
            Me(Me.tableBilling.BTZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BTZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.BTZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTZipExt' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BTZipExtColumn) = value
            End Set
        End Property

        Public Function IsBTZipExtNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTZipExtColumn)
        End Function

        Public Sub SetBTZipExtNull()
            Me(Me.tableBilling.BTZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property STName() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STName' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STNameColumn) = value
            End Set
        End Property

        Public Function IsSTNameNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STNameColumn)
        End Function

        Public Sub SetSTNameNull()
            Me(Me.tableBilling.STNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property STAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAddress1' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STAddress1Column) = value
            End Set
        End Property

        Public Function IsSTAddress1Null() As Boolean
            Return Me.IsNull(Me.tableBilling.STAddress1Column)
        End Function

        Public Sub SetSTAddress1Null()
            Me(Me.tableBilling.STAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property STAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAddress2' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STAddress2Column) = value
            End Set
        End Property

        Public Function IsSTAddress2Null() As Boolean
            Return Me.IsNull(Me.tableBilling.STAddress2Column)
        End Function

        Public Sub SetSTAddress2Null()
            Me(Me.tableBilling.STAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property STCity() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCity' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STCityColumn) = value
            End Set
        End Property

        Public Function IsSTCityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STCityColumn)
        End Function

        Public Sub SetSTCityNull()
            Me(Me.tableBilling.STCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property STState() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STState' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STStateColumn) = value
            End Set
        End Property

        Public Function IsSTStateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STStateColumn)
        End Function

        Public Sub SetSTStateNull()
            Me(Me.tableBilling.STStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property STZip() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STZip' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STZipColumn) = value
            End Set
        End Property

        Public Function IsSTZipNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STZipColumn)
        End Function

        Public Sub SetSTZipNull()
            Me(Me.tableBilling.STZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property STZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.STZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STZipExt' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.STZipExtColumn) = value
            End Set
        End Property

        Public Function IsSTZipExtNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STZipExtColumn)
        End Function

        Public Sub SetSTZipExtNull()
            Me(Me.tableBilling.STZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CommunicateWithProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.CommunicateWithProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommunicateWithProfileID' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.CommunicateWithProfileIDColumn) = value
            End Set
        End Property

        Public Function IsCommunicateWithProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.CommunicateWithProfileIDColumn)
        End Function

        Public Sub SetCommunicateWithProfileIDNull()
            Me(Me.tableBilling.CommunicateWithProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsARB() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableBilling.IsARBColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsARB' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.IsARBColumn) = value
            End Set
        End Property

        Public Function IsIsARBNull() As Boolean
            Return Me.IsNull(Me.tableBilling.IsARBColumn)
        End Function

        Public Sub SetIsARBNull()
            Me(Me.tableBilling.IsARBColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ARBID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.ARBIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ARBID' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ARBIDColumn) = value
            End Set
        End Property

        Public Function IsARBIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ARBIDColumn)
        End Function

        Public Sub SetARBIDNull()
            Me(Me.tableBilling.ARBIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBilling.BillingIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingID' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.BillingIDColumn) = value
            End Set
        End Property

        Public Function IsBillingIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingIDColumn)
        End Function

        Public Sub SetBillingIDNull()
            Me(Me.tableBilling.BillingIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property [END]() As String
            Get
                Try
                    Return CType(Me(Me.tableBilling.ENDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'END' in table 'Billing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBilling.ENDColumn) = value
            End Set
        End Property

        Public Function IsENDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ENDColumn)
        End Function

        Public Sub SetENDNull()
            Me(Me.tableBilling.ENDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
