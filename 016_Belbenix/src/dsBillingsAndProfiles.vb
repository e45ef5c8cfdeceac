''' <summary>
''' Typed DataSet dsBillingsAndProfiles: Billing.
''' Tables and columns are those that frmInvoicesAutoGenerate select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBillingsAndProfiles")>
Partial Public Class dsBillingsAndProfiles
    Inherits System.Data.DataSet

    Private tableBilling As BillingDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBillingsAndProfiles"
        Me.Namespace = "http://www.tempuri.org/dsBillingsAndProfiles.xsd"
        Me.tableBilling = New BillingDataTable()
        MyBase.Tables.Add(Me.tableBilling)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Billing() As BillingDataTable
        Get
            Return Me.tableBilling
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBillingsAndProfiles = CType(MyBase.Clone, dsBillingsAndProfiles)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableBilling = CType(MyBase.Tables("Billing"), BillingDataTable)
    End Sub

    Public Delegate Sub BillingRowChangeEventHandler(ByVal sender As Object, ByVal e As BillingRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BillingDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("Billing")
            Me.Columns.Add("ItemName", GetType(String))
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("BillingID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("AnchorMonth", GetType(Integer))
            Me.Columns.Add("AnchorDay", GetType(Integer))
            Me.Columns.Add("StartingYear", GetType(Integer))
            Me.Columns.Add("RevenueItem", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("Quantity", GetType(Double))
            Me.Columns.Add("UnitPrice", GetType(Double))
            Me.Columns.Add("BasePrice", GetType(Double))
            Me.Columns.Add("FlatFee", GetType(Double))
            Me.Columns.Add("BillingCycle", GetType(String))
            Me.Columns.Add("AmountPerCycle", GetType(Decimal))
            Me.Columns.Add("YearlyAmount", GetType(Double))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("SoldBy", GetType(Integer))
            Me.Columns.Add("Taxable", GetType(Boolean))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("Options", GetType(String))
            Me.Columns.Add("Attention", GetType(String))
            Me.Columns.Add("InvoiceSeparately", GetType(Boolean))
            Me.Columns.Add("BillManually", GetType(Boolean))
            Me.Columns.Add("ServicePeriod_StartPeriodDay", GetType(Integer))
            Me.Columns.Add("ServicePeriod_EndPeriodDay", GetType(Integer))
            Me.Columns.Add("ApplyDateDay", GetType(Integer))
            Me.Columns.Add("Inactive", GetType(Boolean))
            Me.Columns.Add("DateInactive", GetType(Date))
            Me.Columns.Add("BillingExpires", GetType(Boolean))
            Me.Columns.Add("BillingExpireDate", GetType(Date))
            Me.Columns.Add("Contract", GetType(String))
            Me.Columns.Add("FairShare", GetType(Double))
            Me.Columns.Add("PledgeID", GetType(Integer))
            Me.Columns.Add("BTName", GetType(String))
            Me.Columns.Add("BTAddress1", GetType(String))
            Me.Columns.Add("BTAddress2", GetType(String))
            Me.Columns.Add("BTCity", GetType(String))
            Me.Columns.Add("BTState", GetType(String))
            Me.Columns.Add("BTZip", GetType(String))
            Me.Columns.Add("BTZipExt", GetType(String))
            Me.Columns.Add("STName", GetType(String))
            Me.Columns.Add("STAddress1", GetType(String))
            Me.Columns.Add("STAddress2", GetType(String))
            Me.Columns.Add("STCity", GetType(String))
            Me.Columns.Add("STState", GetType(String))
            Me.Columns.Add("STZip", GetType(String))
            Me.Columns.Add("STZipExt", GetType(String))
        End Sub

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property BillingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property AnchorMonthColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AnchorMonth")
            End Get
        End Property

        Public ReadOnly Property AnchorDayColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AnchorDay")
            End Get
        End Property

        Public ReadOnly Property StartingYearColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("StartingYear")
            End Get
        End Property

        Public ReadOnly Property RevenueItemColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RevenueItem")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quantity")
            End Get
        End Property

        Public ReadOnly Property UnitPriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UnitPrice")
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

        Public ReadOnly Property BillingCycleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingCycle")
            End Get
        End Property

        Public ReadOnly Property AmountPerCycleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AmountPerCycle")
            End Get
        End Property

        Public ReadOnly Property YearlyAmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("YearlyAmount")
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

        Public ReadOnly Property SoldByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldBy")
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Taxable")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property OptionsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Options")
            End Get
        End Property

        Public ReadOnly Property AttentionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attention")
            End Get
        End Property

        Public ReadOnly Property InvoiceSeparatelyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceSeparately")
            End Get
        End Property

        Public ReadOnly Property BillManuallyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillManually")
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_StartPeriodDayColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_StartPeriodDay")
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_EndPeriodDayColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_EndPeriodDay")
            End Get
        End Property

        Public ReadOnly Property ApplyDateDayColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ApplyDateDay")
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Inactive")
            End Get
        End Property

        Public ReadOnly Property DateInactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateInactive")
            End Get
        End Property

        Public ReadOnly Property BillingExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingExpires")
            End Get
        End Property

        Public ReadOnly Property BillingExpireDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingExpireDate")
            End Get
        End Property

        Public ReadOnly Property ContractColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Contract")
            End Get
        End Property

        Public ReadOnly Property FairShareColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FairShare")
            End Get
        End Property

        Public ReadOnly Property PledgeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeID")
            End Get
        End Property

        Public ReadOnly Property BTNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BTName")
            End Get
        End Property

        Public ReadOnly Property BTAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("BTAddress1")
            End Get
        End Property

        Public ReadOnly Property BTAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("BTAddress2")
            End Get
        End Property

        Public ReadOnly Property BTCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BTCity")
            End Get
        End Property

        Public ReadOnly Property BTStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BTState")
            End Get
        End Property

        Public ReadOnly Property BTZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BTZip")
            End Get
        End Property

        Public ReadOnly Property BTZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BTZipExt")
            End Get
        End Property

        Public ReadOnly Property STNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("STName")
            End Get
        End Property

        Public ReadOnly Property STAddress1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("STAddress1")
            End Get
        End Property

        Public ReadOnly Property STAddress2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("STAddress2")
            End Get
        End Property

        Public ReadOnly Property STCityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("STCity")
            End Get
        End Property

        Public ReadOnly Property STStateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("STState")
            End Get
        End Property

        Public ReadOnly Property STZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("STZip")
            End Get
        End Property

        Public ReadOnly Property STZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("STZipExt")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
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

        Public Event BillingRowChanging As BillingRowChangeEventHandler
        Public Event BillingRowChanged As BillingRowChangeEventHandler
        Public Event BillingRowDeleting As BillingRowChangeEventHandler
        Public Event BillingRowDeleted As BillingRowChangeEventHandler

        Public Overloads Sub AddBillingRow(ByVal row As BillingRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddBillingRow(ByVal ItemName As String, ByVal ASF As String, ByVal BillingID As Integer, ByVal ProfileID As Integer, ByVal AnchorMonth As Integer, ByVal AnchorDay As Integer, ByVal StartingYear As Integer, ByVal RevenueItem As String, ByVal ItemNum As Integer, ByVal Quantity As Double, ByVal UnitPrice As Double, ByVal BasePrice As Double, ByVal FlatFee As Double, ByVal BillingCycle As String, ByVal AmountPerCycle As Decimal, ByVal YearlyAmount As Double, ByVal Notes As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal SoldBy As Integer, ByVal Taxable As Boolean, ByVal Descr As String, ByVal Options As String, ByVal Attention As String, ByVal InvoiceSeparately As Boolean, ByVal BillManually As Boolean, ByVal ServicePeriod_StartPeriodDay As Integer, ByVal ServicePeriod_EndPeriodDay As Integer, ByVal ApplyDateDay As Integer, ByVal Inactive As Boolean, ByVal DateInactive As Date, ByVal BillingExpires As Boolean, ByVal BillingExpireDate As Date, ByVal Contract As String, ByVal FairShare As Double, ByVal PledgeID As Integer, ByVal BTName As String, ByVal BTAddress1 As String, ByVal BTAddress2 As String, ByVal BTCity As String, ByVal BTState As String, ByVal BTZip As String, ByVal BTZipExt As String, ByVal STName As String, ByVal STAddress1 As String, ByVal STAddress2 As String, ByVal STCity As String, ByVal STState As String, ByVal STZip As String, ByVal STZipExt As String) As BillingRow
            Dim row As BillingRow = CType(Me.NewRow, BillingRow)
            row.ItemArray = New Object() {ItemName, ASF, BillingID, ProfileID, AnchorMonth, AnchorDay, StartingYear, RevenueItem, ItemNum, Quantity, UnitPrice, BasePrice, FlatFee, BillingCycle, AmountPerCycle, YearlyAmount, Notes, DateCreated, DateChanged, ChangedBy, SoldBy, Taxable, Descr, Options, Attention, InvoiceSeparately, BillManually, ServicePeriod_StartPeriodDay, ServicePeriod_EndPeriodDay, ApplyDateDay, Inactive, DateInactive, BillingExpires, BillingExpireDate, Contract, FairShare, PledgeID, BTName, BTAddress1, BTAddress2, BTCity, BTState, BTZip, BTZipExt, STName, STAddress1, STAddress2, STCity, STState, STZip, STZipExt}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewBillingRow() As BillingRow
            Return CType(Me.NewRow, BillingRow)
        End Function

        Public Sub RemoveBillingRow(ByVal row As BillingRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New BillingDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BillingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BillingRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BillingRowChanged(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BillingRowChanging(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BillingRowDeleted(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BillingRowDeleting(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub
    End Class

    Partial Public Class BillingRow
        Inherits System.Data.DataRow

        Private tableBilling As BillingDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBilling = CType(Me.Table, BillingDataTable)
        End Sub

        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableBilling.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tableBilling.ItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ASF() As String
            Get
                Return CType(Me(Me.tableBilling.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableBilling.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingID() As Integer
            Get
                Return CType(Me(Me.tableBilling.BillingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.BillingIDColumn) = value
            End Set
        End Property

        Public Function IsBillingIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingIDColumn)
        End Function

        Public Sub SetBillingIDNull()
            Me(Me.tableBilling.BillingIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableBilling.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableBilling.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AnchorMonth() As Integer
            Get
                Return CType(Me(Me.tableBilling.AnchorMonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.AnchorMonthColumn) = value
            End Set
        End Property

        Public Function IsAnchorMonthNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AnchorMonthColumn)
        End Function

        Public Sub SetAnchorMonthNull()
            Me(Me.tableBilling.AnchorMonthColumn) = System.Convert.DBNull
        End Sub

        Public Property AnchorDay() As Integer
            Get
                Return CType(Me(Me.tableBilling.AnchorDayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.AnchorDayColumn) = value
            End Set
        End Property

        Public Function IsAnchorDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AnchorDayColumn)
        End Function

        Public Sub SetAnchorDayNull()
            Me(Me.tableBilling.AnchorDayColumn) = System.Convert.DBNull
        End Sub

        Public Property StartingYear() As Integer
            Get
                Return CType(Me(Me.tableBilling.StartingYearColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.StartingYearColumn) = value
            End Set
        End Property

        Public Function IsStartingYearNull() As Boolean
            Return Me.IsNull(Me.tableBilling.StartingYearColumn)
        End Function

        Public Sub SetStartingYearNull()
            Me(Me.tableBilling.StartingYearColumn) = System.Convert.DBNull
        End Sub

        Public Property RevenueItem() As String
            Get
                Return CType(Me(Me.tableBilling.RevenueItemColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.RevenueItemColumn) = value
            End Set
        End Property

        Public Function IsRevenueItemNull() As Boolean
            Return Me.IsNull(Me.tableBilling.RevenueItemColumn)
        End Function

        Public Sub SetRevenueItemNull()
            Me(Me.tableBilling.RevenueItemColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tableBilling.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableBilling.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property Quantity() As Double
            Get
                Return CType(Me(Me.tableBilling.QuantityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableBilling.QuantityColumn) = System.Convert.DBNull
        End Sub

        Public Property UnitPrice() As Double
            Get
                Return CType(Me(Me.tableBilling.UnitPriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.UnitPriceColumn) = value
            End Set
        End Property

        Public Function IsUnitPriceNull() As Boolean
            Return Me.IsNull(Me.tableBilling.UnitPriceColumn)
        End Function

        Public Sub SetUnitPriceNull()
            Me(Me.tableBilling.UnitPriceColumn) = System.Convert.DBNull
        End Sub

        Public Property BasePrice() As Double
            Get
                Return CType(Me(Me.tableBilling.BasePriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.BasePriceColumn) = value
            End Set
        End Property

        Public Function IsBasePriceNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BasePriceColumn)
        End Function

        Public Sub SetBasePriceNull()
            Me(Me.tableBilling.BasePriceColumn) = System.Convert.DBNull
        End Sub

        Public Property FlatFee() As Double
            Get
                Return CType(Me(Me.tableBilling.FlatFeeColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.FlatFeeColumn) = value
            End Set
        End Property

        Public Function IsFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableBilling.FlatFeeColumn)
        End Function

        Public Sub SetFlatFeeNull()
            Me(Me.tableBilling.FlatFeeColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingCycle() As String
            Get
                Return CType(Me(Me.tableBilling.BillingCycleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BillingCycleColumn) = value
            End Set
        End Property

        Public Function IsBillingCycleNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingCycleColumn)
        End Function

        Public Sub SetBillingCycleNull()
            Me(Me.tableBilling.BillingCycleColumn) = System.Convert.DBNull
        End Sub

        Public Property AmountPerCycle() As Decimal
            Get
                Return CType(Me(Me.tableBilling.AmountPerCycleColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBilling.AmountPerCycleColumn) = value
            End Set
        End Property

        Public Function IsAmountPerCycleNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AmountPerCycleColumn)
        End Function

        Public Sub SetAmountPerCycleNull()
            Me(Me.tableBilling.AmountPerCycleColumn) = System.Convert.DBNull
        End Sub

        Public Property YearlyAmount() As Double
            Get
                Return CType(Me(Me.tableBilling.YearlyAmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.YearlyAmountColumn) = value
            End Set
        End Property

        Public Function IsYearlyAmountNull() As Boolean
            Return Me.IsNull(Me.tableBilling.YearlyAmountColumn)
        End Function

        Public Sub SetYearlyAmountNull()
            Me(Me.tableBilling.YearlyAmountColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableBilling.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableBilling.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableBilling.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableBilling.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBilling.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableBilling.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableBilling.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBilling.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableBilling.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableBilling.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableBilling.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldBy() As Integer
            Get
                Return CType(Me(Me.tableBilling.SoldByColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableBilling.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableBilling.SoldByColumn) = System.Convert.DBNull
        End Sub

        Public Property Taxable() As Boolean
            Get
                Return CType(Me(Me.tableBilling.TaxableColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableBilling.TaxableColumn) = value
            End Set
        End Property

        Public Function IsTaxableNull() As Boolean
            Return Me.IsNull(Me.tableBilling.TaxableColumn)
        End Function

        Public Sub SetTaxableNull()
            Me(Me.tableBilling.TaxableColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableBilling.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableBilling.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property Options() As String
            Get
                Return CType(Me(Me.tableBilling.OptionsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.OptionsColumn) = value
            End Set
        End Property

        Public Function IsOptionsNull() As Boolean
            Return Me.IsNull(Me.tableBilling.OptionsColumn)
        End Function

        Public Sub SetOptionsNull()
            Me(Me.tableBilling.OptionsColumn) = System.Convert.DBNull
        End Sub

        Public Property Attention() As String
            Get
                Return CType(Me(Me.tableBilling.AttentionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.AttentionColumn) = value
            End Set
        End Property

        Public Function IsAttentionNull() As Boolean
            Return Me.IsNull(Me.tableBilling.AttentionColumn)
        End Function

        Public Sub SetAttentionNull()
            Me(Me.tableBilling.AttentionColumn) = System.Convert.DBNull
        End Sub

        Public Property InvoiceSeparately() As Boolean
            Get
                Return CType(Me(Me.tableBilling.InvoiceSeparatelyColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableBilling.InvoiceSeparatelyColumn) = value
            End Set
        End Property

        Public Function IsInvoiceSeparatelyNull() As Boolean
            Return Me.IsNull(Me.tableBilling.InvoiceSeparatelyColumn)
        End Function

        Public Sub SetInvoiceSeparatelyNull()
            Me(Me.tableBilling.InvoiceSeparatelyColumn) = System.Convert.DBNull
        End Sub

        Public Property BillManually() As Boolean
            Get
                Return CType(Me(Me.tableBilling.BillManuallyColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableBilling.BillManuallyColumn) = value
            End Set
        End Property

        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableBilling.BillManuallyColumn) = System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_StartPeriodDay() As Integer
            Get
                Return CType(Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_StartPeriodDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ServicePeriod_StartPeriodDayColumn)
        End Function

        Public Sub SetServicePeriod_StartPeriodDayNull()
            Me(Me.tableBilling.ServicePeriod_StartPeriodDayColumn) = System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_EndPeriodDay() As Integer
            Get
                Return CType(Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_EndPeriodDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ServicePeriod_EndPeriodDayColumn)
        End Function

        Public Sub SetServicePeriod_EndPeriodDayNull()
            Me(Me.tableBilling.ServicePeriod_EndPeriodDayColumn) = System.Convert.DBNull
        End Sub

        Public Property ApplyDateDay() As Integer
            Get
                Return CType(Me(Me.tableBilling.ApplyDateDayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.ApplyDateDayColumn) = value
            End Set
        End Property

        Public Function IsApplyDateDayNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ApplyDateDayColumn)
        End Function

        Public Sub SetApplyDateDayNull()
            Me(Me.tableBilling.ApplyDateDayColumn) = System.Convert.DBNull
        End Sub

        Public Property Inactive() As Boolean
            Get
                Return CType(Me(Me.tableBilling.InactiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableBilling.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableBilling.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableBilling.InactiveColumn) = System.Convert.DBNull
        End Sub

        Public Property DateInactive() As Date
            Get
                Return CType(Me(Me.tableBilling.DateInactiveColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBilling.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableBilling.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableBilling.DateInactiveColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingExpires() As Boolean
            Get
                Return CType(Me(Me.tableBilling.BillingExpiresColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableBilling.BillingExpiresColumn) = value
            End Set
        End Property

        Public Function IsBillingExpiresNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingExpiresColumn)
        End Function

        Public Sub SetBillingExpiresNull()
            Me(Me.tableBilling.BillingExpiresColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingExpireDate() As Date
            Get
                Return CType(Me(Me.tableBilling.BillingExpireDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBilling.BillingExpireDateColumn) = value
            End Set
        End Property

        Public Function IsBillingExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BillingExpireDateColumn)
        End Function

        Public Sub SetBillingExpireDateNull()
            Me(Me.tableBilling.BillingExpireDateColumn) = System.Convert.DBNull
        End Sub

        Public Property Contract() As String
            Get
                Return CType(Me(Me.tableBilling.ContractColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.ContractColumn) = value
            End Set
        End Property

        Public Function IsContractNull() As Boolean
            Return Me.IsNull(Me.tableBilling.ContractColumn)
        End Function

        Public Sub SetContractNull()
            Me(Me.tableBilling.ContractColumn) = System.Convert.DBNull
        End Sub

        Public Property FairShare() As Double
            Get
                Return CType(Me(Me.tableBilling.FairShareColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBilling.FairShareColumn) = value
            End Set
        End Property

        Public Function IsFairShareNull() As Boolean
            Return Me.IsNull(Me.tableBilling.FairShareColumn)
        End Function

        Public Sub SetFairShareNull()
            Me(Me.tableBilling.FairShareColumn) = System.Convert.DBNull
        End Sub

        Public Property PledgeID() As Integer
            Get
                Return CType(Me(Me.tableBilling.PledgeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBilling.PledgeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeIDNull() As Boolean
            Return Me.IsNull(Me.tableBilling.PledgeIDColumn)
        End Function

        Public Sub SetPledgeIDNull()
            Me(Me.tableBilling.PledgeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BTName() As String
            Get
                Return CType(Me(Me.tableBilling.BTNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTNameColumn) = value
            End Set
        End Property

        Public Function IsBTNameNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTNameColumn)
        End Function

        Public Sub SetBTNameNull()
            Me(Me.tableBilling.BTNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BTAddress1() As String
            Get
                Return CType(Me(Me.tableBilling.BTAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTAddress1Column) = value
            End Set
        End Property

        Public Function IsBTAddress1Null() As Boolean
            Return Me.IsNull(Me.tableBilling.BTAddress1Column)
        End Function

        Public Sub SetBTAddress1Null()
            Me(Me.tableBilling.BTAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property BTAddress2() As String
            Get
                Return CType(Me(Me.tableBilling.BTAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTAddress2Column) = value
            End Set
        End Property

        Public Function IsBTAddress2Null() As Boolean
            Return Me.IsNull(Me.tableBilling.BTAddress2Column)
        End Function

        Public Sub SetBTAddress2Null()
            Me(Me.tableBilling.BTAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property BTCity() As String
            Get
                Return CType(Me(Me.tableBilling.BTCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTCityColumn) = value
            End Set
        End Property

        Public Function IsBTCityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTCityColumn)
        End Function

        Public Sub SetBTCityNull()
            Me(Me.tableBilling.BTCityColumn) = System.Convert.DBNull
        End Sub

        Public Property BTState() As String
            Get
                Return CType(Me(Me.tableBilling.BTStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTStateColumn) = value
            End Set
        End Property

        Public Function IsBTStateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTStateColumn)
        End Function

        Public Sub SetBTStateNull()
            Me(Me.tableBilling.BTStateColumn) = System.Convert.DBNull
        End Sub

        Public Property BTZip() As String
            Get
                Return CType(Me(Me.tableBilling.BTZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTZipColumn) = value
            End Set
        End Property

        Public Function IsBTZipNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTZipColumn)
        End Function

        Public Sub SetBTZipNull()
            Me(Me.tableBilling.BTZipColumn) = System.Convert.DBNull
        End Sub

        Public Property BTZipExt() As String
            Get
                Return CType(Me(Me.tableBilling.BTZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.BTZipExtColumn) = value
            End Set
        End Property

        Public Function IsBTZipExtNull() As Boolean
            Return Me.IsNull(Me.tableBilling.BTZipExtColumn)
        End Function

        Public Sub SetBTZipExtNull()
            Me(Me.tableBilling.BTZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property STName() As String
            Get
                Return CType(Me(Me.tableBilling.STNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STNameColumn) = value
            End Set
        End Property

        Public Function IsSTNameNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STNameColumn)
        End Function

        Public Sub SetSTNameNull()
            Me(Me.tableBilling.STNameColumn) = System.Convert.DBNull
        End Sub

        Public Property STAddress1() As String
            Get
                Return CType(Me(Me.tableBilling.STAddress1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STAddress1Column) = value
            End Set
        End Property

        Public Function IsSTAddress1Null() As Boolean
            Return Me.IsNull(Me.tableBilling.STAddress1Column)
        End Function

        Public Sub SetSTAddress1Null()
            Me(Me.tableBilling.STAddress1Column) = System.Convert.DBNull
        End Sub

        Public Property STAddress2() As String
            Get
                Return CType(Me(Me.tableBilling.STAddress2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STAddress2Column) = value
            End Set
        End Property

        Public Function IsSTAddress2Null() As Boolean
            Return Me.IsNull(Me.tableBilling.STAddress2Column)
        End Function

        Public Sub SetSTAddress2Null()
            Me(Me.tableBilling.STAddress2Column) = System.Convert.DBNull
        End Sub

        Public Property STCity() As String
            Get
                Return CType(Me(Me.tableBilling.STCityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STCityColumn) = value
            End Set
        End Property

        Public Function IsSTCityNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STCityColumn)
        End Function

        Public Sub SetSTCityNull()
            Me(Me.tableBilling.STCityColumn) = System.Convert.DBNull
        End Sub

        Public Property STState() As String
            Get
                Return CType(Me(Me.tableBilling.STStateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STStateColumn) = value
            End Set
        End Property

        Public Function IsSTStateNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STStateColumn)
        End Function

        Public Sub SetSTStateNull()
            Me(Me.tableBilling.STStateColumn) = System.Convert.DBNull
        End Sub

        Public Property STZip() As String
            Get
                Return CType(Me(Me.tableBilling.STZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STZipColumn) = value
            End Set
        End Property

        Public Function IsSTZipNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STZipColumn)
        End Function

        Public Sub SetSTZipNull()
            Me(Me.tableBilling.STZipColumn) = System.Convert.DBNull
        End Sub

        Public Property STZipExt() As String
            Get
                Return CType(Me(Me.tableBilling.STZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBilling.STZipExtColumn) = value
            End Set
        End Property

        Public Function IsSTZipExtNull() As Boolean
            Return Me.IsNull(Me.tableBilling.STZipExtColumn)
        End Function

        Public Sub SetSTZipExtNull()
            Me(Me.tableBilling.STZipExtColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class BillingRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As BillingRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As BillingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BillingRow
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
