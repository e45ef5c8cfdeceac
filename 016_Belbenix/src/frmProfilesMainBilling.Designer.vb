<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmProfilesMainBilling
        Inherits WC_WindowsForm
#Region "Windows Form Designer generated code "
        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainBilling))
            Me.DsProfileBilling1 = New dsProfileBilling
            Me.mnuBilling = New System.Windows.Forms.ContextMenu
            Me.MenuItem20 = New System.Windows.Forms.MenuItem
            Me.MenuItem21 = New System.Windows.Forms.MenuItem
            Me.MenuItem22 = New System.Windows.Forms.MenuItem
            Me.chkShowInactiveBillings = New System.Windows.Forms.CheckBox
            Me.txtYearlyBillingAmount = New System.Windows.Forms.TextBox
            Me.Label43 = New System.Windows.Forms.Label
            Me.cmdExcelBilling = New System.Windows.Forms.Button
            Me.Label34 = New System.Windows.Forms.Label
            Me.celldataRowTemplate5ItemName = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BillingID = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ProfileID = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5AnchorMonth = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5AnchorDay = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5StartingYear = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5RevenueItem = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ItemNum = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Quantity = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5UnitPrice = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BasePrice = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5FlatFee = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BillingCycle = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5AmountPerCycle = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5YearlyAmount = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Notes = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5DateCreated = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5DateChanged = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ChangedBy = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5SoldBy = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Taxable = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Descr = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Options = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Attention = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5InvoiceSeparately = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BillManually = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ServicePeriod_StartPeriodDay = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ServicePeriod_EndPeriodDay = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5ApplyDateDay = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5Inactive = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BillingExpires = New Xceed.Grid.DataCell
            Me.celldataRowTemplate5BillingExpireDate = New Xceed.Grid.DataCell
            Me.dataRowTemplate5 = New Xceed.Grid.DataRow
            Me.GroupByRow9 = New Xceed.Grid.GroupByRow
            Me.cellColumnManagerRow7ItemName = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BillingID = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ProfileID = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7AnchorMonth = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7AnchorDay = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7StartingYear = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7RevenueItem = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ItemNum = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Quantity = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7UnitPrice = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BasePrice = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7FlatFee = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BillingCycle = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7AmountPerCycle = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7YearlyAmount = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Notes = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7DateCreated = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7DateChanged = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ChangedBy = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7SoldBy = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Taxable = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Descr = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Options = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Attention = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7InvoiceSeparately = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BillManually = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ServicePeriod_StartPeriodDay = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ServicePeriod_EndPeriodDay = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7ApplyDateDay = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7Inactive = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BillingExpires = New Xceed.Grid.ColumnManagerCell
            Me.cellColumnManagerRow7BillingExpireDate = New Xceed.Grid.ColumnManagerCell
            Me.ColumnManagerRow7 = New Xceed.Grid.ColumnManagerRow
            Me.dgBilling = New Xceed.Grid.GridControl
            Me.colItemName1 = New Xceed.Grid.DataBoundColumn
            Me.colBillingID1 = New Xceed.Grid.DataBoundColumn
            Me.colProfileID1 = New Xceed.Grid.DataBoundColumn
            Me.colAnchorMonth1 = New Xceed.Grid.DataBoundColumn
            Me.colAnchorDay1 = New Xceed.Grid.DataBoundColumn
            Me.colStartingYear1 = New Xceed.Grid.DataBoundColumn
            Me.colRevenueItem1 = New Xceed.Grid.DataBoundColumn
            Me.colItemNum1 = New Xceed.Grid.DataBoundColumn
            Me.colQuantity1 = New Xceed.Grid.DataBoundColumn
            Me.colUnitPrice1 = New Xceed.Grid.DataBoundColumn
            Me.colBasePrice1 = New Xceed.Grid.DataBoundColumn
            Me.colFlatFee1 = New Xceed.Grid.DataBoundColumn
            Me.colBillingCycle1 = New Xceed.Grid.DataBoundColumn
            Me.colAmountPerCycle1 = New Xceed.Grid.DataBoundColumn
            Me.colYearlyAmount1 = New Xceed.Grid.DataBoundColumn
            Me.colNotes1 = New Xceed.Grid.DataBoundColumn
            Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn
            Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn
            Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn
            Me.colSoldBy1 = New Xceed.Grid.DataBoundColumn
            Me.colTaxable1 = New Xceed.Grid.DataBoundColumn
            Me.colDescr1 = New Xceed.Grid.DataBoundColumn
            Me.colOptions1 = New Xceed.Grid.DataBoundColumn
            Me.colAttention1 = New Xceed.Grid.DataBoundColumn
            Me.colInvoiceSeparately1 = New Xceed.Grid.DataBoundColumn
            Me.colBillManually1 = New Xceed.Grid.DataBoundColumn
            Me.colServicePeriod_StartPeriodDay1 = New Xceed.Grid.DataBoundColumn
            Me.colServicePeriod_EndPeriodDay1 = New Xceed.Grid.DataBoundColumn
            Me.colApplyDateDay1 = New Xceed.Grid.DataBoundColumn
            Me.colInactive1 = New Xceed.Grid.DataBoundColumn
            Me.colBillingExpires1 = New Xceed.Grid.DataBoundColumn
            Me.colBillingExpireDate1 = New Xceed.Grid.DataBoundColumn
            Me.colBillingExpireDate = New Xceed.Grid.DataBoundColumn
            Me.colBillingExpires = New Xceed.Grid.DataBoundColumn
            Me.colInactive = New Xceed.Grid.DataBoundColumn
            Me.colApplyDateDay = New Xceed.Grid.DataBoundColumn
            Me.colServicePeriod_EndPeriodDay = New Xceed.Grid.DataBoundColumn
            Me.colServicePeriod_StartPeriodDay = New Xceed.Grid.DataBoundColumn
            Me.colBillManually = New Xceed.Grid.DataBoundColumn
            Me.colInvoiceSeparately = New Xceed.Grid.DataBoundColumn
            Me.colAttention = New Xceed.Grid.DataBoundColumn
            Me.colOptions = New Xceed.Grid.DataBoundColumn
            Me.colDescr = New Xceed.Grid.DataBoundColumn
            Me.colTaxable = New Xceed.Grid.DataBoundColumn
            Me.colSoldBy = New Xceed.Grid.DataBoundColumn
            Me.colChangedBy = New Xceed.Grid.DataBoundColumn
            Me.colDateChanged = New Xceed.Grid.DataBoundColumn
            Me.colDateCreated = New Xceed.Grid.DataBoundColumn
            Me.colNotes = New Xceed.Grid.DataBoundColumn
            Me.colYearlyAmount = New Xceed.Grid.DataBoundColumn
            Me.colAmountPerCycle = New Xceed.Grid.DataBoundColumn
            Me.colBillingCycle = New Xceed.Grid.DataBoundColumn
            Me.colFlatFee = New Xceed.Grid.DataBoundColumn
            Me.colBasePrice = New Xceed.Grid.DataBoundColumn
            Me.colUnitPrice = New Xceed.Grid.DataBoundColumn
            Me.colQuantity = New Xceed.Grid.DataBoundColumn
            Me.colItemNum = New Xceed.Grid.DataBoundColumn
            Me.colRevenueItem = New Xceed.Grid.DataBoundColumn
            Me.colStartingYear = New Xceed.Grid.DataBoundColumn
            Me.colAnchorDay = New Xceed.Grid.DataBoundColumn
            Me.colAnchorMonth = New Xceed.Grid.DataBoundColumn
            Me.colProfileID = New Xceed.Grid.DataBoundColumn
            Me.colBillingID = New Xceed.Grid.DataBoundColumn
            Me.colItemName = New Xceed.Grid.DataBoundColumn
            Me.DsProfileBilling21 = New dsProfileBilling2
            CType(Me.DsProfileBilling1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ColumnManagerRow7, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.dgBilling, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.DsProfileBilling21, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'DsProfileBilling1
            '
            Me.DsProfileBilling1.DataSetName = "dsProfileBilling"
            Me.DsProfileBilling1.EnforceConstraints = False
            Me.DsProfileBilling1.Locale = New System.Globalization.CultureInfo("en-US")
            Me.DsProfileBilling1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
            '
            'mnuBilling
            '
            Me.mnuBilling.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
            '
            'MenuItem20
            '
            Me.MenuItem20.Index = 0
            Me.MenuItem20.Text = "New Billing"
            '
            'MenuItem21
            '
            Me.MenuItem21.Index = 1
            Me.MenuItem21.Text = "View Selected Billing(s)"
            '
            'MenuItem22
            '
            Me.MenuItem22.Index = 2
            Me.MenuItem22.Text = "Delete Billing"
            '
            'chkShowInactiveBillings
            '
            Me.chkShowInactiveBillings.AutoSize = True
            Me.chkShowInactiveBillings.Location = New System.Drawing.Point(11, 32)
            Me.chkShowInactiveBillings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
            Me.chkShowInactiveBillings.Name = "chkShowInactiveBillings"
            Me.chkShowInactiveBillings.Size = New System.Drawing.Size(129, 17)
            Me.chkShowInactiveBillings.TabIndex = 45
            Me.chkShowInactiveBillings.Text = "Show Inactive Billings"
            '
            'txtYearlyBillingAmount
            '
            Me.txtYearlyBillingAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtYearlyBillingAmount.Location = New System.Drawing.Point(402, 30)
            Me.txtYearlyBillingAmount.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
            Me.txtYearlyBillingAmount.Name = "txtYearlyBillingAmount"
            Me.txtYearlyBillingAmount.ReadOnly = True
            Me.txtYearlyBillingAmount.Size = New System.Drawing.Size(86, 20)
            Me.txtYearlyBillingAmount.TabIndex = 43
            Me.txtYearlyBillingAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'Label43
            '
            Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Label43.AutoSize = True
            Me.Label43.Location = New System.Drawing.Point(266, 33)
            Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
            Me.Label43.Name = "Label43"
            Me.Label43.Size = New System.Drawing.Size(132, 13)
            Me.Label43.TabIndex = 42
            Me.Label43.Text = "Total Yearly Billing Amount"
            '
            'cmdExcelBilling
            '
            Me.cmdExcelBilling.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cmdExcelBilling.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            Me.cmdExcelBilling.Image = CType(resources.GetObject("cmdExcelBilling.Image"), System.Drawing.Image)
            Me.cmdExcelBilling.Location = New System.Drawing.Point(496, 30)
            Me.cmdExcelBilling.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
            Me.cmdExcelBilling.Name = "cmdExcelBilling"
            Me.cmdExcelBilling.Size = New System.Drawing.Size(18, 21)
            Me.cmdExcelBilling.TabIndex = 41
            '
            'Label34
            '
            Me.Label34.AutoSize = True
            Me.Label34.Location = New System.Drawing.Point(9, 8)
            Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
            Me.Label34.Name = "Label34"
            Me.Label34.Size = New System.Drawing.Size(176, 13)
            Me.Label34.TabIndex = 40
            Me.Label34.Text = "PROFILE'S RECURRING BILLING:"
            '
            'celldataRowTemplate5ItemName
            '
            Me.celldataRowTemplate5ItemName.Initialize("ItemName")
            '
            'celldataRowTemplate5BillingID
            '
            Me.celldataRowTemplate5BillingID.Initialize("BillingID")
            '
            'celldataRowTemplate5ProfileID
            '
            Me.celldataRowTemplate5ProfileID.Initialize("ProfileID")
            '
            'celldataRowTemplate5AnchorMonth
            '
            Me.celldataRowTemplate5AnchorMonth.Initialize("AnchorMonth")
            '
            'celldataRowTemplate5AnchorDay
            '
            Me.celldataRowTemplate5AnchorDay.Initialize("AnchorDay")
            '
            'celldataRowTemplate5StartingYear
            '
            Me.celldataRowTemplate5StartingYear.Initialize("StartingYear")
            '
            'celldataRowTemplate5RevenueItem
            '
            Me.celldataRowTemplate5RevenueItem.Initialize("RevenueItem")
            '
            'celldataRowTemplate5ItemNum
            '
            Me.celldataRowTemplate5ItemNum.Initialize("ItemNum")
            '
            'celldataRowTemplate5Quantity
            '
            Me.celldataRowTemplate5Quantity.Initialize("Quantity")
            '
            'celldataRowTemplate5UnitPrice
            '
            Me.celldataRowTemplate5UnitPrice.Initialize("UnitPrice")
            '
            'celldataRowTemplate5BasePrice
            '
            Me.celldataRowTemplate5BasePrice.Initialize("BasePrice")
            '
            'celldataRowTemplate5FlatFee
            '
            Me.celldataRowTemplate5FlatFee.Initialize("FlatFee")
            '
            'celldataRowTemplate5BillingCycle
            '
            Me.celldataRowTemplate5BillingCycle.Initialize("BillingCycle")
            '
            'celldataRowTemplate5AmountPerCycle
            '
            Me.celldataRowTemplate5AmountPerCycle.Initialize("AmountPerCycle")
            '
            'celldataRowTemplate5YearlyAmount
            '
            Me.celldataRowTemplate5YearlyAmount.Initialize("YearlyAmount")
            '
            'celldataRowTemplate5Notes
            '
            Me.celldataRowTemplate5Notes.Initialize("Notes")
            '
            'celldataRowTemplate5DateCreated
            '
            Me.celldataRowTemplate5DateCreated.Initialize("DateCreated")
            '
            'celldataRowTemplate5DateChanged
            '
            Me.celldataRowTemplate5DateChanged.Initialize("DateChanged")
            '
            'celldataRowTemplate5ChangedBy
            '
            Me.celldataRowTemplate5ChangedBy.Initialize("ChangedBy")
            '
            'celldataRowTemplate5SoldBy
            '
            Me.celldataRowTemplate5SoldBy.Initialize("SoldBy")
            '
            'celldataRowTemplate5Taxable
            '
            Me.celldataRowTemplate5Taxable.Initialize("Taxable")
            '
            'celldataRowTemplate5Descr
            '
            Me.celldataRowTemplate5Descr.Initialize("Descr")
            '
            'celldataRowTemplate5Options
            '
            Me.celldataRowTemplate5Options.Initialize("Options")
            '
            'celldataRowTemplate5Attention
            '
            Me.celldataRowTemplate5Attention.Initialize("Attention")
            '
            'celldataRowTemplate5InvoiceSeparately
            '
            Me.celldataRowTemplate5InvoiceSeparately.Initialize("InvoiceSeparately")
            '
            'celldataRowTemplate5BillManually
            '
            Me.celldataRowTemplate5BillManually.Initialize("BillManually")
            '
            'celldataRowTemplate5ServicePeriod_StartPeriodDay
            '
            Me.celldataRowTemplate5ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
            '
            'celldataRowTemplate5ServicePeriod_EndPeriodDay
            '
            Me.celldataRowTemplate5ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
            '
            'celldataRowTemplate5ApplyDateDay
            '
            Me.celldataRowTemplate5ApplyDateDay.Initialize("ApplyDateDay")
            '
            'celldataRowTemplate5Inactive
            '
            Me.celldataRowTemplate5Inactive.Initialize("Inactive")
            '
            'celldataRowTemplate5BillingExpires
            '
            Me.celldataRowTemplate5BillingExpires.Initialize("BillingExpires")
            '
            'celldataRowTemplate5BillingExpireDate
            '
            Me.celldataRowTemplate5BillingExpireDate.Initialize("BillingExpireDate")
            '
            'dataRowTemplate5
            '
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ItemName)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BillingID)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ProfileID)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5AnchorMonth)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5AnchorDay)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5StartingYear)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5RevenueItem)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ItemNum)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Quantity)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5UnitPrice)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BasePrice)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5FlatFee)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BillingCycle)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5AmountPerCycle)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5YearlyAmount)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Notes)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5DateCreated)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5DateChanged)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ChangedBy)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5SoldBy)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Taxable)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Descr)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Options)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Attention)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5InvoiceSeparately)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BillManually)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ServicePeriod_StartPeriodDay)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ServicePeriod_EndPeriodDay)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ApplyDateDay)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Inactive)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BillingExpires)
            Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5BillingExpireDate)
            '
            'GroupByRow9
            '
            Me.GroupByRow9.BackColor = System.Drawing.SystemColors.Control
            '
            'cellColumnManagerRow7ItemName
            '
            Me.cellColumnManagerRow7ItemName.Initialize("ItemName")
            '
            'cellColumnManagerRow7BillingID
            '
            Me.cellColumnManagerRow7BillingID.Initialize("BillingID")
            '
            'cellColumnManagerRow7ProfileID
            '
            Me.cellColumnManagerRow7ProfileID.Initialize("ProfileID")
            '
            'cellColumnManagerRow7AnchorMonth
            '
            Me.cellColumnManagerRow7AnchorMonth.Initialize("AnchorMonth")
            '
            'cellColumnManagerRow7AnchorDay
            '
            Me.cellColumnManagerRow7AnchorDay.Initialize("AnchorDay")
            '
            'cellColumnManagerRow7StartingYear
            '
            Me.cellColumnManagerRow7StartingYear.Initialize("StartingYear")
            '
            'cellColumnManagerRow7RevenueItem
            '
            Me.cellColumnManagerRow7RevenueItem.Initialize("RevenueItem")
            '
            'cellColumnManagerRow7ItemNum
            '
            Me.cellColumnManagerRow7ItemNum.Initialize("ItemNum")
            '
            'cellColumnManagerRow7Quantity
            '
            Me.cellColumnManagerRow7Quantity.Initialize("Quantity")
            '
            'cellColumnManagerRow7UnitPrice
            '
            Me.cellColumnManagerRow7UnitPrice.Initialize("UnitPrice")
            '
            'cellColumnManagerRow7BasePrice
            '
            Me.cellColumnManagerRow7BasePrice.Initialize("BasePrice")
            '
            'cellColumnManagerRow7FlatFee
            '
            Me.cellColumnManagerRow7FlatFee.Initialize("FlatFee")
            '
            'cellColumnManagerRow7BillingCycle
            '
            Me.cellColumnManagerRow7BillingCycle.Initialize("BillingCycle")
            '
            'cellColumnManagerRow7AmountPerCycle
            '
            Me.cellColumnManagerRow7AmountPerCycle.Initialize("AmountPerCycle")
            '
            'cellColumnManagerRow7YearlyAmount
            '
            Me.cellColumnManagerRow7YearlyAmount.Initialize("YearlyAmount")
            '
            'cellColumnManagerRow7Notes
            '
            Me.cellColumnManagerRow7Notes.Initialize("Notes")
            '
            'cellColumnManagerRow7DateCreated
            '
            Me.cellColumnManagerRow7DateCreated.Initialize("DateCreated")
            '
            'cellColumnManagerRow7DateChanged
            '
            Me.cellColumnManagerRow7DateChanged.Initialize("DateChanged")
            '
            'cellColumnManagerRow7ChangedBy
            '
            Me.cellColumnManagerRow7ChangedBy.Initialize("ChangedBy")
            '
            'cellColumnManagerRow7SoldBy
            '
            Me.cellColumnManagerRow7SoldBy.Initialize("SoldBy")
            '
            'cellColumnManagerRow7Taxable
            '
            Me.cellColumnManagerRow7Taxable.Initialize("Taxable")
            '
            'cellColumnManagerRow7Descr
            '
            Me.cellColumnManagerRow7Descr.Initialize("Descr")
            '
            'cellColumnManagerRow7Options
            '
            Me.cellColumnManagerRow7Options.Initialize("Options")
            '
            'cellColumnManagerRow7Attention
            '
            Me.cellColumnManagerRow7Attention.Initialize("Attention")
            '
            'cellColumnManagerRow7InvoiceSeparately
            '
            Me.cellColumnManagerRow7InvoiceSeparately.Initialize("InvoiceSeparately")
            '
            'cellColumnManagerRow7BillManually
            '
            Me.cellColumnManagerRow7BillManually.Initialize("BillManually")
            '
            'cellColumnManagerRow7ServicePeriod_StartPeriodDay
            '
            Me.cellColumnManagerRow7ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
            '
            'cellColumnManagerRow7ServicePeriod_EndPeriodDay
            '
            Me.cellColumnManagerRow7ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
            '
            'cellColumnManagerRow7ApplyDateDay
            '
            Me.cellColumnManagerRow7ApplyDateDay.Initialize("ApplyDateDay")
            '
            'cellColumnManagerRow7Inactive
            '
            Me.cellColumnManagerRow7Inactive.Initialize("Inactive")
            '
            'cellColumnManagerRow7BillingExpires
            '
            Me.cellColumnManagerRow7BillingExpires.Initialize("BillingExpires")
            '
            'cellColumnManagerRow7BillingExpireDate
            '
            Me.cellColumnManagerRow7BillingExpireDate.Initialize("BillingExpireDate")
            '
            'ColumnManagerRow7
            '
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ItemName)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BillingID)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ProfileID)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7AnchorMonth)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7AnchorDay)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7StartingYear)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7RevenueItem)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ItemNum)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Quantity)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7UnitPrice)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BasePrice)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7FlatFee)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BillingCycle)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7AmountPerCycle)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7YearlyAmount)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Notes)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7DateCreated)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7DateChanged)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ChangedBy)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7SoldBy)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Taxable)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Descr)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Options)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Attention)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7InvoiceSeparately)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BillManually)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ServicePeriod_StartPeriodDay)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ServicePeriod_EndPeriodDay)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7ApplyDateDay)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7Inactive)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BillingExpires)
            Me.ColumnManagerRow7.Cells.Add(Me.cellColumnManagerRow7BillingExpireDate)
            '
            'dgBilling
            '
            Me.dgBilling.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.dgBilling.Columns.Add(Me.colItemName1)
            Me.dgBilling.Columns.Add(Me.colBillingID1)
            Me.dgBilling.Columns.Add(Me.colProfileID1)
            Me.dgBilling.Columns.Add(Me.colAnchorMonth1)
            Me.dgBilling.Columns.Add(Me.colAnchorDay1)
            Me.dgBilling.Columns.Add(Me.colStartingYear1)
            Me.dgBilling.Columns.Add(Me.colRevenueItem1)
            Me.dgBilling.Columns.Add(Me.colItemNum1)
            Me.dgBilling.Columns.Add(Me.colQuantity1)
            Me.dgBilling.Columns.Add(Me.colUnitPrice1)
            Me.dgBilling.Columns.Add(Me.colBasePrice1)
            Me.dgBilling.Columns.Add(Me.colFlatFee1)
            Me.dgBilling.Columns.Add(Me.colBillingCycle1)
            Me.dgBilling.Columns.Add(Me.colAmountPerCycle1)
            Me.dgBilling.Columns.Add(Me.colYearlyAmount1)
            Me.dgBilling.Columns.Add(Me.colNotes1)
            Me.dgBilling.Columns.Add(Me.colDateCreated1)
            Me.dgBilling.Columns.Add(Me.colDateChanged1)
            Me.dgBilling.Columns.Add(Me.colChangedBy1)
            Me.dgBilling.Columns.Add(Me.colSoldBy1)
            Me.dgBilling.Columns.Add(Me.colTaxable1)
            Me.dgBilling.Columns.Add(Me.colDescr1)
            Me.dgBilling.Columns.Add(Me.colOptions1)
            Me.dgBilling.Columns.Add(Me.colAttention1)
            Me.dgBilling.Columns.Add(Me.colInvoiceSeparately1)
            Me.dgBilling.Columns.Add(Me.colBillManually1)
            Me.dgBilling.Columns.Add(Me.colServicePeriod_StartPeriodDay1)
            Me.dgBilling.Columns.Add(Me.colServicePeriod_EndPeriodDay1)
            Me.dgBilling.Columns.Add(Me.colApplyDateDay1)
            Me.dgBilling.Columns.Add(Me.colInactive1)
            Me.dgBilling.Columns.Add(Me.colBillingExpires1)
            Me.dgBilling.Columns.Add(Me.colBillingExpireDate1)
            Me.dgBilling.ContextMenu = Me.mnuBilling
            Me.dgBilling.DataMember = "Billing"
            Me.dgBilling.DataRowTemplate = Me.dataRowTemplate5
            Me.dgBilling.DataSource = Me.DsProfileBilling21
            Me.dgBilling.FixedHeaderRows.Add(Me.GroupByRow9)
            Me.dgBilling.FixedHeaderRows.Add(Me.ColumnManagerRow7)
            Me.dgBilling.Location = New System.Drawing.Point(11, 53)
            Me.dgBilling.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
            Me.dgBilling.Name = "dgBilling"
            Me.dgBilling.ReadOnly = True
            Me.dgBilling.Size = New System.Drawing.Size(503, 380)
            Me.dgBilling.TabIndex = 44
            '
            'colItemName1
            '
            Me.colItemName1.Title = "Revenue Item"
            Me.colItemName1.VisibleIndex = 4
            Me.colItemName1.Width = 354
            '
            'colItemName1
            '
            Me.colItemName1.Initialize("ItemName")
            '
            'colBillingID1
            '
            Me.colBillingID1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingID1.Title = "Billing ID"
            Me.colBillingID1.Visible = False
            Me.colBillingID1.VisibleIndex = 6
            '
            'colBillingID1
            '
            Me.colBillingID1.Initialize("BillingID")
            '
            'colProfileID1
            '
            Me.colProfileID1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colProfileID1.Title = "ProfileID"
            Me.colProfileID1.Visible = False
            Me.colProfileID1.VisibleIndex = 7
            '
            'colProfileID1
            '
            Me.colProfileID1.Initialize("ProfileID")
            '
            'colAnchorMonth1
            '
            Me.colAnchorMonth1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAnchorMonth1.Title = "Anchor Month"
            Me.colAnchorMonth1.VisibleIndex = 8
            '
            'colAnchorMonth1
            '
            Me.colAnchorMonth1.Initialize("AnchorMonth")
            '
            'colAnchorDay1
            '
            Me.colAnchorDay1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAnchorDay1.Title = "Anchor Day"
            Me.colAnchorDay1.VisibleIndex = 9
            '
            'colAnchorDay1
            '
            Me.colAnchorDay1.Initialize("AnchorDay")
            '
            'colStartingYear1
            '
            Me.colStartingYear1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colStartingYear1.Title = "Starting Year"
            Me.colStartingYear1.VisibleIndex = 10
            '
            'colStartingYear1
            '
            Me.colStartingYear1.Initialize("StartingYear")
            '
            'colRevenueItem1
            '
            Me.colRevenueItem1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colRevenueItem1.Title = "Revenue Item"
            Me.colRevenueItem1.Visible = False
            Me.colRevenueItem1.VisibleIndex = 5
            Me.colRevenueItem1.Width = 107
            '
            'colRevenueItem1
            '
            Me.colRevenueItem1.Initialize("RevenueItem")
            '
            'colItemNum1
            '
            Me.colItemNum1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colItemNum1.Title = "ItemNum"
            Me.colItemNum1.Visible = False
            Me.colItemNum1.VisibleIndex = 16
            '
            'colItemNum1
            '
            Me.colItemNum1.Initialize("ItemNum")
            '
            'colQuantity1
            '
            Me.colQuantity1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colQuantity1.Title = "Quantity"
            Me.colQuantity1.VisibleIndex = 11
            '
            'colQuantity1
            '
            Me.colQuantity1.Initialize("Quantity")
            '
            'colUnitPrice1
            '
            Me.colUnitPrice1.FormatSpecifier = "c"
            Me.colUnitPrice1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colUnitPrice1.Title = "Unit Price"
            Me.colUnitPrice1.VisibleIndex = 12
            '
            'colUnitPrice1
            '
            Me.colUnitPrice1.Initialize("UnitPrice")
            '
            'colBasePrice1
            '
            Me.colBasePrice1.FormatSpecifier = "c"
            Me.colBasePrice1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBasePrice1.Title = "Base Price"
            Me.colBasePrice1.VisibleIndex = 13
            '
            'colBasePrice1
            '
            Me.colBasePrice1.Initialize("BasePrice")
            '
            'colFlatFee1
            '
            Me.colFlatFee1.FormatSpecifier = "c"
            Me.colFlatFee1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colFlatFee1.Title = "Flat Fee"
            Me.colFlatFee1.VisibleIndex = 14
            '
            'colFlatFee1
            '
            Me.colFlatFee1.Initialize("FlatFee")
            '
            'colBillingCycle1
            '
            Me.colBillingCycle1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingCycle1.Title = "Billing Cycle"
            Me.colBillingCycle1.VisibleIndex = 0
            Me.colBillingCycle1.Width = 124
            '
            'colBillingCycle1
            '
            Me.colBillingCycle1.Initialize("BillingCycle")
            '
            'colAmountPerCycle1
            '
            Me.colAmountPerCycle1.FormatSpecifier = "c"
            Me.colAmountPerCycle1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAmountPerCycle1.Title = "Amount Per Cycle"
            Me.colAmountPerCycle1.VisibleIndex = 1
            Me.colAmountPerCycle1.Width = 141
            '
            'colAmountPerCycle1
            '
            Me.colAmountPerCycle1.Initialize("AmountPerCycle")
            '
            'colYearlyAmount1
            '
            Me.colYearlyAmount1.FormatSpecifier = "c"
            Me.colYearlyAmount1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colYearlyAmount1.Title = "Yearly Amount"
            Me.colYearlyAmount1.VisibleIndex = 2
            Me.colYearlyAmount1.Width = 121
            '
            'colYearlyAmount1
            '
            Me.colYearlyAmount1.Initialize("YearlyAmount")
            '
            'colNotes1
            '
            Me.colNotes1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colNotes1.Title = "Notes"
            Me.colNotes1.VisibleIndex = 15
            Me.colNotes1.Width = 271
            '
            'colNotes1
            '
            Me.colNotes1.Initialize("Notes")
            '
            'colDateCreated1
            '
            Me.colDateCreated1.FormatSpecifier = "d"
            Me.colDateCreated1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDateCreated1.Title = "Date Created"
            Me.colDateCreated1.VisibleIndex = 17
            '
            'colDateCreated1
            '
            Me.colDateCreated1.Initialize("DateCreated")
            '
            'colDateChanged1
            '
            Me.colDateChanged1.FormatSpecifier = "d"
            Me.colDateChanged1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDateChanged1.Title = "Date Changed"
            Me.colDateChanged1.VisibleIndex = 18
            '
            'colDateChanged1
            '
            Me.colDateChanged1.Initialize("DateChanged")
            '
            'colChangedBy1
            '
            Me.colChangedBy1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colChangedBy1.Title = "Changed By"
            Me.colChangedBy1.VisibleIndex = 19
            '
            'colChangedBy1
            '
            Me.colChangedBy1.Initialize("ChangedBy")
            '
            'colSoldBy1
            '
            Me.colSoldBy1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colSoldBy1.Title = "Sold By"
            Me.colSoldBy1.VisibleIndex = 20
            '
            'colSoldBy1
            '
            Me.colSoldBy1.Initialize("SoldBy")
            '
            'colTaxable1
            '
            Me.colTaxable1.Title = "Taxable"
            Me.colTaxable1.VisibleIndex = 21
            '
            'colTaxable1
            '
            Me.colTaxable1.Initialize("Taxable")
            '
            'colDescr1
            '
            Me.colDescr1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDescr1.Title = "Description"
            Me.colDescr1.VisibleIndex = 25
            Me.colDescr1.Width = 284
            '
            'colDescr1
            '
            Me.colDescr1.Initialize("Descr")
            '
            'colOptions1
            '
            Me.colOptions1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colOptions1.Title = "Options"
            Me.colOptions1.VisibleIndex = 22
            Me.colOptions1.Width = 212
            '
            'colOptions1
            '
            Me.colOptions1.Initialize("Options")
            '
            'colAttention1
            '
            Me.colAttention1.Title = "Attention"
            Me.colAttention1.VisibleIndex = 31
            '
            'colAttention1
            '
            Me.colAttention1.Initialize("Attention")
            '
            'colInvoiceSeparately1
            '
            Me.colInvoiceSeparately1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colInvoiceSeparately1.Title = "Invoice Separately"
            Me.colInvoiceSeparately1.VisibleIndex = 23
            Me.colInvoiceSeparately1.Width = 166
            '
            'colInvoiceSeparately1
            '
            Me.colInvoiceSeparately1.Initialize("InvoiceSeparately")
            '
            'colBillManually1
            '
            Me.colBillManually1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillManually1.Title = "Bill Manually"
            Me.colBillManually1.VisibleIndex = 24
            '
            'colBillManually1
            '
            Me.colBillManually1.Initialize("BillManually")
            '
            'colServicePeriod_StartPeriodDay1
            '
            Me.colServicePeriod_StartPeriodDay1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colServicePeriod_StartPeriodDay1.Title = "Service Period Start Period Day"
            Me.colServicePeriod_StartPeriodDay1.VisibleIndex = 26
            Me.colServicePeriod_StartPeriodDay1.Width = 315
            '
            'colServicePeriod_StartPeriodDay1
            '
            Me.colServicePeriod_StartPeriodDay1.Initialize("ServicePeriod_StartPeriodDay")
            '
            'colServicePeriod_EndPeriodDay1
            '
            Me.colServicePeriod_EndPeriodDay1.SortDirection = Xceed.Grid.SortDirection.None
            Me.colServicePeriod_EndPeriodDay1.Title = "Service Period End Period Day"
            Me.colServicePeriod_EndPeriodDay1.VisibleIndex = 27
            Me.colServicePeriod_EndPeriodDay1.Width = 325
            '
            'colServicePeriod_EndPeriodDay1
            '
            Me.colServicePeriod_EndPeriodDay1.Initialize("ServicePeriod_EndPeriodDay")
            '
            'colApplyDateDay1
            '
            Me.colApplyDateDay1.Title = "Apply Date Day"
            Me.colApplyDateDay1.Visible = False
            Me.colApplyDateDay1.VisibleIndex = 28
            '
            'colApplyDateDay1
            '
            Me.colApplyDateDay1.Initialize("ApplyDateDay")
            '
            'colInactive1
            '
            Me.colInactive1.Title = "Inactive"
            Me.colInactive1.VisibleIndex = 3
            Me.colInactive1.Width = 72
            '
            'colInactive1
            '
            Me.colInactive1.Initialize("Inactive")
            '
            'colBillingExpires1
            '
            Me.colBillingExpires1.Title = "Billing Expires"
            Me.colBillingExpires1.VisibleIndex = 29
            '
            'colBillingExpires1
            '
            Me.colBillingExpires1.Initialize("BillingExpires")
            '
            'colBillingExpireDate1
            '
            Me.colBillingExpireDate1.FormatSpecifier = "d"
            Me.colBillingExpireDate1.Title = "Billing Expire Date"
            Me.colBillingExpireDate1.VisibleIndex = 30
            '
            'colBillingExpireDate1
            '
            Me.colBillingExpireDate1.Initialize("BillingExpireDate")
            '
            'colBillingExpireDate
            '
            Me.colBillingExpireDate.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingExpireDate.Title = "BillingExpireDate"
            Me.colBillingExpireDate.VisibleIndex = 31
            '
            'colBillingExpireDate
            '
            Me.colBillingExpireDate.Initialize("BillingExpireDate")
            '
            'colBillingExpires
            '
            Me.colBillingExpires.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingExpires.Title = "BillingExpires"
            Me.colBillingExpires.VisibleIndex = 30
            '
            'colBillingExpires
            '
            Me.colBillingExpires.Initialize("BillingExpires")
            '
            'colInactive
            '
            Me.colInactive.SortDirection = Xceed.Grid.SortDirection.None
            Me.colInactive.Title = "Inactive"
            Me.colInactive.VisibleIndex = 29
            '
            'colInactive
            '
            Me.colInactive.Initialize("Inactive")
            '
            'colApplyDateDay
            '
            Me.colApplyDateDay.SortDirection = Xceed.Grid.SortDirection.None
            Me.colApplyDateDay.Title = "ApplyDateDay"
            Me.colApplyDateDay.VisibleIndex = 28
            '
            'colApplyDateDay
            '
            Me.colApplyDateDay.Initialize("ApplyDateDay")
            '
            'colServicePeriod_EndPeriodDay
            '
            Me.colServicePeriod_EndPeriodDay.SortDirection = Xceed.Grid.SortDirection.None
            Me.colServicePeriod_EndPeriodDay.Title = "ServicePeriod_EndPeriodDay"
            Me.colServicePeriod_EndPeriodDay.VisibleIndex = 27
            '
            'colServicePeriod_EndPeriodDay
            '
            Me.colServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
            '
            'colServicePeriod_StartPeriodDay
            '
            Me.colServicePeriod_StartPeriodDay.SortDirection = Xceed.Grid.SortDirection.None
            Me.colServicePeriod_StartPeriodDay.Title = "ServicePeriod_StartPeriodDay"
            Me.colServicePeriod_StartPeriodDay.VisibleIndex = 26
            '
            'colServicePeriod_StartPeriodDay
            '
            Me.colServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
            '
            'colBillManually
            '
            Me.colBillManually.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillManually.Title = "BillManually"
            Me.colBillManually.VisibleIndex = 25
            '
            'colBillManually
            '
            Me.colBillManually.Initialize("BillManually")
            '
            'colInvoiceSeparately
            '
            Me.colInvoiceSeparately.SortDirection = Xceed.Grid.SortDirection.None
            Me.colInvoiceSeparately.Title = "InvoiceSeparately"
            Me.colInvoiceSeparately.VisibleIndex = 24
            '
            'colInvoiceSeparately
            '
            Me.colInvoiceSeparately.Initialize("InvoiceSeparately")
            '
            'colAttention
            '
            Me.colAttention.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAttention.Title = "Attention"
            Me.colAttention.VisibleIndex = 23
            '
            'colAttention
            '
            Me.colAttention.Initialize("Attention")
            '
            'colOptions
            '
            Me.colOptions.SortDirection = Xceed.Grid.SortDirection.None
            Me.colOptions.Title = "Options"
            Me.colOptions.VisibleIndex = 22
            '
            'colOptions
            '
            Me.colOptions.Initialize("Options")
            '
            'colDescr
            '
            Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDescr.Title = "Descr"
            Me.colDescr.VisibleIndex = 21
            '
            'colDescr
            '
            Me.colDescr.Initialize("Descr")
            '
            'colTaxable
            '
            Me.colTaxable.SortDirection = Xceed.Grid.SortDirection.None
            Me.colTaxable.Title = "Taxable"
            Me.colTaxable.VisibleIndex = 20
            '
            'colTaxable
            '
            Me.colTaxable.Initialize("Taxable")
            '
            'colSoldBy
            '
            Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
            Me.colSoldBy.Title = "SoldBy"
            Me.colSoldBy.VisibleIndex = 19
            '
            'colSoldBy
            '
            Me.colSoldBy.Initialize("SoldBy")
            '
            'colChangedBy
            '
            Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
            Me.colChangedBy.Title = "ChangedBy"
            Me.colChangedBy.VisibleIndex = 18
            '
            'colChangedBy
            '
            Me.colChangedBy.Initialize("ChangedBy")
            '
            'colDateChanged
            '
            Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDateChanged.Title = "DateChanged"
            Me.colDateChanged.VisibleIndex = 17
            '
            'colDateChanged
            '
            Me.colDateChanged.Initialize("DateChanged")
            '
            'colDateCreated
            '
            Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
            Me.colDateCreated.Title = "DateCreated"
            Me.colDateCreated.VisibleIndex = 16
            '
            'colDateCreated
            '
            Me.colDateCreated.Initialize("DateCreated")
            '
            'colNotes
            '
            Me.colNotes.SortDirection = Xceed.Grid.SortDirection.None
            Me.colNotes.Title = "Notes"
            Me.colNotes.VisibleIndex = 15
            '
            'colNotes
            '
            Me.colNotes.Initialize("Notes")
            '
            'colYearlyAmount
            '
            Me.colYearlyAmount.SortDirection = Xceed.Grid.SortDirection.None
            Me.colYearlyAmount.Title = "YearlyAmount"
            Me.colYearlyAmount.VisibleIndex = 2
            '
            'colYearlyAmount
            '
            Me.colYearlyAmount.Initialize("YearlyAmount")
            '
            'colAmountPerCycle
            '
            Me.colAmountPerCycle.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAmountPerCycle.Title = "AmountPerCycle"
            Me.colAmountPerCycle.VisibleIndex = 14
            '
            'colAmountPerCycle
            '
            Me.colAmountPerCycle.Initialize("AmountPerCycle")
            '
            'colBillingCycle
            '
            Me.colBillingCycle.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingCycle.Title = "BillingCycle"
            Me.colBillingCycle.VisibleIndex = 0
            '
            'colBillingCycle
            '
            Me.colBillingCycle.Initialize("BillingCycle")
            '
            'colFlatFee
            '
            Me.colFlatFee.SortDirection = Xceed.Grid.SortDirection.None
            Me.colFlatFee.Title = "FlatFee"
            Me.colFlatFee.VisibleIndex = 13
            '
            'colFlatFee
            '
            Me.colFlatFee.Initialize("FlatFee")
            '
            'colBasePrice
            '
            Me.colBasePrice.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBasePrice.Title = "BasePrice"
            Me.colBasePrice.VisibleIndex = 12
            '
            'colBasePrice
            '
            Me.colBasePrice.Initialize("BasePrice")
            '
            'colUnitPrice
            '
            Me.colUnitPrice.SortDirection = Xceed.Grid.SortDirection.None
            Me.colUnitPrice.Title = "UnitPrice"
            Me.colUnitPrice.VisibleIndex = 11
            '
            'colUnitPrice
            '
            Me.colUnitPrice.Initialize("UnitPrice")
            '
            'colQuantity
            '
            Me.colQuantity.SortDirection = Xceed.Grid.SortDirection.None
            Me.colQuantity.Title = "Quantity"
            Me.colQuantity.VisibleIndex = 10
            '
            'colQuantity
            '
            Me.colQuantity.Initialize("Quantity")
            '
            'colItemNum
            '
            Me.colItemNum.SortDirection = Xceed.Grid.SortDirection.None
            Me.colItemNum.Title = "ItemNum"
            Me.colItemNum.VisibleIndex = 9
            '
            'colItemNum
            '
            Me.colItemNum.Initialize("ItemNum")
            '
            'colRevenueItem
            '
            Me.colRevenueItem.SortDirection = Xceed.Grid.SortDirection.Ascending
            Me.colRevenueItem.Title = "RevenueItem"
            Me.colRevenueItem.VisibleIndex = 3
            '
            'colRevenueItem
            '
            Me.colRevenueItem.Initialize("RevenueItem")
            '
            'colStartingYear
            '
            Me.colStartingYear.SortDirection = Xceed.Grid.SortDirection.None
            Me.colStartingYear.Title = "StartingYear"
            Me.colStartingYear.VisibleIndex = 8
            '
            'colStartingYear
            '
            Me.colStartingYear.Initialize("StartingYear")
            '
            'colAnchorDay
            '
            Me.colAnchorDay.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAnchorDay.Title = "AnchorDay"
            Me.colAnchorDay.VisibleIndex = 7
            '
            'colAnchorDay
            '
            Me.colAnchorDay.Initialize("AnchorDay")
            '
            'colAnchorMonth
            '
            Me.colAnchorMonth.SortDirection = Xceed.Grid.SortDirection.None
            Me.colAnchorMonth.Title = "AnchorMonth"
            Me.colAnchorMonth.VisibleIndex = 6
            '
            'colAnchorMonth
            '
            Me.colAnchorMonth.Initialize("AnchorMonth")
            '
            'colProfileID
            '
            Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
            Me.colProfileID.Title = "ProfileID"
            Me.colProfileID.VisibleIndex = 5
            '
            'colProfileID
            '
            Me.colProfileID.Initialize("ProfileID")
            '
            'colBillingID
            '
            Me.colBillingID.SortDirection = Xceed.Grid.SortDirection.None
            Me.colBillingID.Title = "BillingID"
            Me.colBillingID.VisibleIndex = 4
            '
            'colBillingID
            '
            Me.colBillingID.Initialize("BillingID")
            '
            'colItemName
            '
            Me.colItemName.SortDirection = Xceed.Grid.SortDirection.None
            Me.colItemName.Title = "ItemName"
            Me.colItemName.VisibleIndex = 1
            '
            'colItemName
            '
            Me.colItemName.Initialize("ItemName")
            '
            'DsProfileBilling21
            '
            Me.DsProfileBilling21.DataSetName = "dsProfileBilling2"
            Me.DsProfileBilling21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
            '
            'frmProfilesMainBilling
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.AutoSize = True
            Me.ClientSize = New System.Drawing.Size(524, 434)
            Me.Controls.Add(Me.chkShowInactiveBillings)
            Me.Controls.Add(Me.dgBilling)
            Me.Controls.Add(Me.txtYearlyBillingAmount)
            Me.Controls.Add(Me.Label43)
            Me.Controls.Add(Me.cmdExcelBilling)
            Me.Controls.Add(Me.Label34)
            Me.Name = "frmProfilesMainBilling"
            Me.Text = "frmProfilesMainBilling"
            CType(Me.DsProfileBilling1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ColumnManagerRow7, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.dgBilling, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.DsProfileBilling21, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents DsProfileBilling1 As dsProfileBilling
        Friend WithEvents mnuBilling As System.Windows.Forms.ContextMenu
        Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
        Friend WithEvents chkShowInactiveBillings As System.Windows.Forms.CheckBox
        Friend WithEvents txtYearlyBillingAmount As System.Windows.Forms.TextBox
        Friend WithEvents Label43 As System.Windows.Forms.Label
        Friend WithEvents cmdExcelBilling As System.Windows.Forms.Button
        Friend WithEvents Label34 As System.Windows.Forms.Label
        Friend WithEvents celldataRowTemplate5ItemName As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BillingID As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ProfileID As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5AnchorMonth As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5AnchorDay As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5StartingYear As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5RevenueItem As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ItemNum As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Quantity As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5UnitPrice As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BasePrice As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5FlatFee As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BillingCycle As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5AmountPerCycle As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5YearlyAmount As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Notes As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5DateCreated As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5DateChanged As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ChangedBy As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5SoldBy As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Taxable As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Descr As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Options As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Attention As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5InvoiceSeparately As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BillManually As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ServicePeriod_StartPeriodDay As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ServicePeriod_EndPeriodDay As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5ApplyDateDay As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5Inactive As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BillingExpires As Xceed.Grid.DataCell
        Friend WithEvents celldataRowTemplate5BillingExpireDate As Xceed.Grid.DataCell
        Friend WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
        Friend WithEvents GroupByRow9 As Xceed.Grid.GroupByRow
        Friend WithEvents cellColumnManagerRow7ItemName As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BillingID As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ProfileID As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7AnchorMonth As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7AnchorDay As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7StartingYear As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7RevenueItem As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ItemNum As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Quantity As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7UnitPrice As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BasePrice As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7FlatFee As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BillingCycle As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7AmountPerCycle As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7YearlyAmount As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Notes As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7DateCreated As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7DateChanged As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ChangedBy As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7SoldBy As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Taxable As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Descr As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Options As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Attention As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7InvoiceSeparately As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BillManually As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ServicePeriod_StartPeriodDay As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ServicePeriod_EndPeriodDay As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7ApplyDateDay As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7Inactive As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BillingExpires As Xceed.Grid.ColumnManagerCell
        Friend WithEvents cellColumnManagerRow7BillingExpireDate As Xceed.Grid.ColumnManagerCell
        Friend WithEvents ColumnManagerRow7 As Xceed.Grid.ColumnManagerRow
        Friend WithEvents dgBilling As Xceed.Grid.GridControl
        Friend WithEvents colItemName1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingID1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAnchorMonth1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAnchorDay1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colStartingYear1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colRevenueItem1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colItemNum1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colQuantity1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colUnitPrice1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBasePrice1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colFlatFee1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingCycle1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAmountPerCycle1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colYearlyAmount1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colNotes1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colChangedBy1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colSoldBy1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colTaxable1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colOptions1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAttention1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colInvoiceSeparately1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillManually1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colServicePeriod_StartPeriodDay1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colServicePeriod_EndPeriodDay1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colApplyDateDay1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colInactive1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingExpires1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingExpireDate1 As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingExpireDate As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingExpires As Xceed.Grid.DataBoundColumn
        Friend WithEvents colInactive As Xceed.Grid.DataBoundColumn
        Friend WithEvents colApplyDateDay As Xceed.Grid.DataBoundColumn
        Friend WithEvents colServicePeriod_EndPeriodDay As Xceed.Grid.DataBoundColumn
        Friend WithEvents colServicePeriod_StartPeriodDay As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillManually As Xceed.Grid.DataBoundColumn
        Friend WithEvents colInvoiceSeparately As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAttention As Xceed.Grid.DataBoundColumn
        Friend WithEvents colOptions As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
        Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
        Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
        Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
        Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
        Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
        Friend WithEvents colYearlyAmount As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAmountPerCycle As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingCycle As Xceed.Grid.DataBoundColumn
        Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
        Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
        Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
        Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
        Friend WithEvents colRevenueItem As Xceed.Grid.DataBoundColumn
        Friend WithEvents colStartingYear As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAnchorDay As Xceed.Grid.DataBoundColumn
        Friend WithEvents colAnchorMonth As Xceed.Grid.DataBoundColumn
        Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
        Friend WithEvents colBillingID As Xceed.Grid.DataBoundColumn
        Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
        Friend WithEvents DsProfileBilling21 As dsProfileBilling2
#End Region
    End Class
