Partial Class frmRevenueItemCodes
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRevenueItemCodes))
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ddClassType = New System.Windows.Forms.ComboBox()
        Me.ddQboClass = New System.Windows.Forms.ComboBox()
        Me.ddRevenueGroup = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblDefaultServicePeriodDays = New System.Windows.Forms.Label()
        Me.txtDefaultServicePeriodDays = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPercentNotToDefer = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddCreditAccount = New System.Windows.Forms.ComboBox()
        Me.txtItemNum = New System.Windows.Forms.TextBox()
        Me.ddDebitAccount = New System.Windows.Forms.ComboBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.chkPledge = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpTaxAmounts = New System.Windows.Forms.GroupBox()
        Me.txtTaxFlatAmount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTaxPercent = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkTaxable = New System.Windows.Forms.CheckBox()
        Me.chkTaxType = New System.Windows.Forms.CheckBox()
        Me.chkDuesType = New System.Windows.Forms.CheckBox()
        Me.chkCashBasis = New System.Windows.Forms.CheckBox()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBaseprice = New System.Windows.Forms.TextBox()
        Me.chkDeferred = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdoCredit = New System.Windows.Forms.RadioButton()
        Me.txtFlatFee = New System.Windows.Forms.TextBox()
        Me.rdoDebit = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtGLAccountNum = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtProposalURL = New System.Windows.Forms.TextBox()
        Me.txtProposal = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAgreementURL = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAgreement = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdFieldLookUp = New System.Windows.Forms.Button()
        Me.cmdCheckSyntax = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdFieldLookUp2 = New System.Windows.Forms.Button()
        Me.cmdCheckSyntax2 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRenewalFormula = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.listAddedTaxItems = New System.Windows.Forms.ListBox()
        Me.listAvailableTaxItems = New System.Windows.Forms.ListBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colItemName1 = New Xceed.Grid.DataBoundColumn()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice1 = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice1 = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable1 = New Xceed.Grid.DataBoundColumn()
        Me.colDuesType1 = New Xceed.Grid.DataBoundColumn()
        Me.colGLAccountNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colNormalBalance1 = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colDeferredRevenue1 = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccount1 = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccount1 = New Xceed.Grid.DataBoundColumn()
        Me.colCashBasis1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaxType1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaxPercent1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaxFlatAmount1 = New Xceed.Grid.DataBoundColumn()
        Me.colPledge1 = New Xceed.Grid.DataBoundColumn()
        Me.colInactive1 = New Xceed.Grid.DataBoundColumn()
        Me.colProposalDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colAccountingPackageID1 = New Xceed.Grid.DataBoundColumn()
        Me.colPercentNotToDefer1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ItemName1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DuesType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GLAccountNum1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NormalBalance1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DeferredRevenue1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccount1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccount1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CashBasis1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxPercent1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxFlatAmount1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Pledge1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProposalDescr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AccountingPackageID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PercentNotToDefer1 = New Xceed.Grid.DataCell()
        Me.dsCodes = New Belbenix.dsRevenueItemCodes()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ItemName1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DuesType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GLAccountNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NormalBalance1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DeferredRevenue1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccount1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccount1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CashBasis1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxPercent1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxFlatAmount1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Pledge1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProposalDescr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AccountingPackageID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PercentNotToDefer1 = New Xceed.Grid.ColumnManagerCell()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colDuesType = New Xceed.Grid.DataBoundColumn()
        Me.colGLAccountNum = New Xceed.Grid.DataBoundColumn()
        Me.colNormalBalance = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colDeferredRevenue = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCashBasis = New Xceed.Grid.DataBoundColumn()
        Me.colTaxType = New Xceed.Grid.DataBoundColumn()
        Me.colTaxPercent = New Xceed.Grid.DataBoundColumn()
        Me.colTaxFlatAmount = New Xceed.Grid.DataBoundColumn()
        Me.colPledge = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colProposalDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAccountingPackageID = New Xceed.Grid.DataBoundColumn()
        Me.colPercentNotToDefer = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DuesType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GLAccountNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NormalBalance = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DeferredRevenue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CashBasis = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxPercent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxFlatAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Pledge = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProposalDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AccountingPackageID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PercentNotToDefer = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DuesType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GLAccountNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NormalBalance = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DeferredRevenue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CashBasis = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxPercent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxFlatAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Pledge = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProposalDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AccountingPackageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PercentNotToDefer = New Xceed.Grid.ColumnManagerCell()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.colItemName2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ItemName2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemName2 = New Xceed.Grid.DataCell()
        Me.colDescr2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1Descr2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr2 = New Xceed.Grid.DataCell()
        Me.colUnitPrice2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1UnitPrice2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UnitPrice2 = New Xceed.Grid.DataCell()
        Me.colBasePrice2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1BasePrice2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BasePrice2 = New Xceed.Grid.DataCell()
        Me.colFlatFee2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1FlatFee2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FlatFee2 = New Xceed.Grid.DataCell()
        Me.colTaxable2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1Taxable2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Taxable2 = New Xceed.Grid.DataCell()
        Me.colDuesType2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1DuesType2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DuesType2 = New Xceed.Grid.DataCell()
        Me.colGLAccountNum2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1GLAccountNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1GLAccountNum2 = New Xceed.Grid.DataCell()
        Me.colNormalBalance2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1NormalBalance2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1NormalBalance2 = New Xceed.Grid.DataCell()
        Me.colItemNum2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ItemNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemNum2 = New Xceed.Grid.DataCell()
        Me.colDeferredRevenue2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1DeferredRevenue2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DeferredRevenue2 = New Xceed.Grid.DataCell()
        Me.colDebitAccount2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1DebitAccount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DebitAccount2 = New Xceed.Grid.DataCell()
        Me.colCreditAccount2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1CreditAccount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CreditAccount2 = New Xceed.Grid.DataCell()
        Me.colCashBasis2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1CashBasis2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CashBasis2 = New Xceed.Grid.DataCell()
        Me.colTaxType2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1TaxType2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaxType2 = New Xceed.Grid.DataCell()
        Me.colTaxPercent2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1TaxPercent2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaxPercent2 = New Xceed.Grid.DataCell()
        Me.colTaxFlatAmount2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1TaxFlatAmount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaxFlatAmount2 = New Xceed.Grid.DataCell()
        Me.colPledge2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1Pledge2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Pledge2 = New Xceed.Grid.DataCell()
        Me.colInactive2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1Inactive2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Inactive2 = New Xceed.Grid.DataCell()
        Me.colProposalDescr2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ProposalDescr2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProposalDescr2 = New Xceed.Grid.DataCell()
        Me.colAccountingPackageID2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1AccountingPackageID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AccountingPackageID2 = New Xceed.Grid.DataCell()
        Me.colPercentNotToDefer2 = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1PercentNotToDefer2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PercentNotToDefer2 = New Xceed.Grid.DataCell()
        Me.colQboClassId = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1QboClassId = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1QboClassId = New Xceed.Grid.DataCell()
        Me.ddClass = New System.Windows.Forms.ComboBox()
        Me.lblIntacctDepartments = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctDepartments = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctDepartmentsFailed = New System.Windows.Forms.Label()
        Me.ddIntacctDepartments = New System.Windows.Forms.ComboBox()
        Me.lblIntacctLocations = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctLocations = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctLocationsFailed = New System.Windows.Forms.Label()
        Me.ddIntacctLocations = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpTaxAmounts.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(16, 27)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(120, 27)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(224, 27)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(328, 27)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "REVENUE ITEM CODES:"
        '
        'daCodes
        '
        Me.daCodes.SelectCommand = Me.SqlSelectCommand1
        Me.daCodes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("DuesType", "DuesType"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("DeferredRevenue", "DeferredRevenue"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("CashBasis", "CashBasis"), New System.Data.Common.DataColumnMapping("TaxType", "TaxType"), New System.Data.Common.DataColumnMapping("TaxPercent", "TaxPercent"), New System.Data.Common.DataColumnMapping("TaxFlatAmount", "TaxFlatAmount"), New System.Data.Common.DataColumnMapping("Pledge", "Pledge"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Add/View Tax Items For Selected Revenue Item"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(16, 52)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(705, 334)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.ddQboClass)
        Me.TabPage1.Controls.Add(Me.ddClassType)
        Me.TabPage1.Controls.Add(Me.ddRevenueGroup)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.lblDefaultServicePeriodDays)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.txtPercentNotToDefer)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.ddAccountingPackage)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ddCreditAccount)
        Me.TabPage1.Controls.Add(Me.txtItemNum)
        Me.TabPage1.Controls.Add(Me.ddDebitAccount)
        Me.TabPage1.Controls.Add(Me.txtDescr)
        Me.TabPage1.Controls.Add(Me.chkInactive)
        Me.TabPage1.Controls.Add(Me.txtItemName)
        Me.TabPage1.Controls.Add(Me.chkPledge)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.grpTaxAmounts)
        Me.TabPage1.Controls.Add(Me.chkTaxable)
        Me.TabPage1.Controls.Add(Me.chkTaxType)
        Me.TabPage1.Controls.Add(Me.chkDuesType)
        Me.TabPage1.Controls.Add(Me.chkCashBasis)
        Me.TabPage1.Controls.Add(Me.txtUnitPrice)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtBaseprice)
        Me.TabPage1.Controls.Add(Me.chkDeferred)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.rdoCredit)
        Me.TabPage1.Controls.Add(Me.txtFlatFee)
        Me.TabPage1.Controls.Add(Me.rdoDebit)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtGLAccountNum)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.lblIntacctDepartments)
        Me.TabPage1.Controls.Add(Me.lblLoadingIntacctDepartments)
        Me.TabPage1.Controls.Add(Me.lblLoadingIntacctDepartmentsFailed)
        Me.TabPage1.Controls.Add(Me.ddIntacctDepartments)
        Me.TabPage1.Controls.Add(Me.lblIntacctLocations)
        Me.TabPage1.Controls.Add(Me.lblLoadingIntacctLocations)
        Me.TabPage1.Controls.Add(Me.lblLoadingIntacctLocationsFailed)
        Me.TabPage1.Controls.Add(Me.ddIntacctLocations)
        Me.TabPage1.Controls.Add(Me.lblDefaultServicePeriodDays)
        Me.TabPage1.Controls.Add(Me.txtDefaultServicePeriodDays)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(697, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Selected Revenue Item"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.AutoScroll = True
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(311, 262)
        Me.Label29.Name = "Label29"
        Me.Label29.AutoSize = True
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "Class:Subclass Type For Credit Account"
        Me.Label29.Visible = False
        '
        'ddClassType
        '
        Me.ddClassType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddClassType.DropDownWidth = 500
        Me.ddClassType.Location = New System.Drawing.Point(314, 278)
        Me.ddClassType.Name = "ddClassType"
        Me.ddClassType.Size = New System.Drawing.Size(356, 22)
        Me.ddClassType.TabIndex = 55
        Me.ddClassType.Visible = False
        '
        'ddQboClass
        '
        Me.ddQboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddQboClass.DropDownWidth = 500
        Me.ddQboClass.Location = New System.Drawing.Point(314, 278)
        Me.ddQboClass.Name = "ddQboClass"
        Me.ddQboClass.Size = New System.Drawing.Size(356, 22)
        Me.ddQboClass.TabIndex = 55
        Me.ddQboClass.Visible = False
        '
        'txtDefaultServicePeriodDays
        '
        Me.txtDefaultServicePeriodDays.Location = New System.Drawing.Point(16, 278)
        Me.txtDefaultServicePeriodDays.Name = "txtDefaultServicePeriodDays"
        Me.txtDefaultServicePeriodDays.Size = New System.Drawing.Size(88, 22)
        Me.txtDefaultServicePeriodDays.TabIndex = 54
        '
        'lblDefaultServicePeriodDays
        '
        Me.lblDefaultServicePeriodDays.Location = New System.Drawing.Point(16, 262)
        Me.lblDefaultServicePeriodDays.Name = "lblDefaultServicePeriodDays"
        Me.lblDefaultServicePeriodDays.Size = New System.Drawing.Size(112, 16)
        Me.lblDefaultServicePeriodDays.AutoSize = True
        Me.lblDefaultServicePeriodDays.TabIndex = 54
        Me.lblDefaultServicePeriodDays.Text = "Default Service Period in Days"
        '
        'ddRevenueGroup
        '
        Me.ddRevenueGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueGroup.DropDownWidth = 500
        Me.ddRevenueGroup.Location = New System.Drawing.Point(16, 320)
        Me.ddRevenueGroup.Name = "ddRevenueGroup"
        Me.ddRevenueGroup.Size = New System.Drawing.Size(292, 22)
        Me.ddRevenueGroup.TabIndex = 53
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(16, 304)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 16)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "Revenue Group"
        '
        'lblIntacctDepartments
        '
        Me.lblIntacctDepartments.Location = New System.Drawing.Point(16, 304)
        Me.lblIntacctDepartments.Name = "lblIntacctDepartments"
        Me.lblIntacctDepartments.Size = New System.Drawing.Size(112, 16)
        Me.lblIntacctDepartments.TabIndex = 57
        Me.lblIntacctDepartments.Text = "Department"
        Me.lblIntacctDepartments.Visible = False
        '
        'lblLoadingIntacctDepartments
        '
        Me.lblLoadingIntacctDepartments.Location = New System.Drawing.Point(16, 278)
        Me.lblLoadingIntacctDepartments.Name = "lblLoadingIntacctDepartments"
        Me.lblLoadingIntacctDepartments.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctDepartments.TabIndex = 58
        Me.lblLoadingIntacctDepartments.Text = "Loading..."
        Me.lblLoadingIntacctDepartments.Visible = False
        '
        'lblLoadingIntacctDepartmentsFailed
        '
        Me.lblLoadingIntacctDepartmentsFailed.Location = New System.Drawing.Point(16, 278)
        Me.lblLoadingIntacctDepartmentsFailed.Name = "lblLoadingIntacctDepartmentsFailed"
        Me.lblLoadingIntacctDepartmentsFailed.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctDepartmentsFailed.TabIndex = 59
        Me.lblLoadingIntacctDepartmentsFailed.Text = "Failed to load."
        Me.lblLoadingIntacctDepartmentsFailed.Visible = False
        '
        'ddIntacctDepartments
        '
        Me.ddIntacctDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddIntacctDepartments.Location = New System.Drawing.Point(16, 278)
        Me.ddIntacctDepartments.Name = "ddIntacctDepartments"
        Me.ddIntacctDepartments.Size = New System.Drawing.Size(322, 22)
        Me.ddIntacctDepartments.TabIndex = 60
        Me.ddIntacctDepartments.Visible = False
        '
        'lblIntacctLocations
        '
        Me.lblIntacctLocations.Location = New System.Drawing.Point(351, 262)
        Me.lblIntacctLocations.Name = "lblIntacctLocations"
        Me.lblIntacctLocations.Size = New System.Drawing.Size(112, 16)
        Me.lblIntacctLocations.TabIndex = 61
        Me.lblIntacctLocations.Text = "Location"
        Me.lblIntacctLocations.Visible = False
        '
        'lblLoadingIntacctLocations
        '
        Me.lblLoadingIntacctLocations.Location = New System.Drawing.Point(351, 278)
        Me.lblLoadingIntacctLocations.Name = "lblLoadingIntacctLocations"
        Me.lblLoadingIntacctLocations.Size = New System.Drawing.Size(314, 16)
        Me.lblLoadingIntacctLocations.TabIndex = 62
        Me.lblLoadingIntacctLocations.Text = "Loading..."
        Me.lblLoadingIntacctLocations.Visible = False
        '
        'lblLoadingIntacctLocationsFailed
        '
        Me.lblLoadingIntacctLocationsFailed.Location = New System.Drawing.Point(351, 278)
        Me.lblLoadingIntacctLocationsFailed.Name = "lblLoadingIntacctLocationsFailed"
        Me.lblLoadingIntacctLocationsFailed.Size = New System.Drawing.Size(314, 16)
        Me.lblLoadingIntacctLocationsFailed.TabIndex = 63
        Me.lblLoadingIntacctLocationsFailed.Text = "Failed to load."
        Me.lblLoadingIntacctLocationsFailed.Visible = False
        '
        'ddIntacctLocations
        '
        Me.ddIntacctLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddIntacctLocations.Location = New System.Drawing.Point(351, 278)
        Me.ddIntacctLocations.Name = "ddIntacctLocations"
        Me.ddIntacctLocations.Size = New System.Drawing.Size(325, 21)
        Me.ddIntacctLocations.TabIndex = 64
        Me.ddIntacctLocations.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(674, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 14)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "%"
        '
        'txtPercentNotToDefer
        '
        Me.txtPercentNotToDefer.Enabled = False
        Me.txtPercentNotToDefer.Location = New System.Drawing.Point(630, 143)
        Me.txtPercentNotToDefer.Name = "txtPercentNotToDefer"
        Me.txtPercentNotToDefer.Size = New System.Drawing.Size(40, 22)
        Me.txtPercentNotToDefer.TabIndex = 51
        Me.txtPercentNotToDefer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(494, 146)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(130, 14)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "Non Deferrable Amt"
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(16, 196)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(654, 22)
        Me.ddAccountingPackage.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 178)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(656, 14)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Accounting Package (posted transactions with this revenue item will be sent to th" &
    "e specified package):"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(582, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 16)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Item Number"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(13, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(224, 16)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Revenue Item Flags:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Item Name"
        '
        'ddCreditAccount
        '
        Me.ddCreditAccount.DropDownWidth = 500
        Me.ddCreditAccount.Location = New System.Drawing.Point(260, 237)
        Me.ddCreditAccount.Name = "ddCreditAccount"
        Me.ddCreditAccount.Size = New System.Drawing.Size(237, 22)
        Me.ddCreditAccount.TabIndex = 17
        '
        'txtItemNum
        '
        Me.txtItemNum.Location = New System.Drawing.Point(582, 29)
        Me.txtItemNum.Name = "txtItemNum"
        Me.txtItemNum.ReadOnly = True
        Me.txtItemNum.Size = New System.Drawing.Size(88, 22)
        Me.txtItemNum.TabIndex = 19
        Me.txtItemNum.TabStop = False
        Me.txtItemNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddDebitAccount
        '
        Me.ddDebitAccount.DropDownWidth = 500
        Me.ddDebitAccount.Location = New System.Drawing.Point(16, 237)
        Me.ddDebitAccount.Name = "ddDebitAccount"
        Me.ddDebitAccount.Size = New System.Drawing.Size(237, 22)
        Me.ddDebitAccount.TabIndex = 16
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(168, 29)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(304, 22)
        Me.txtDescr.TabIndex = 1
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(121, 142)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(120, 24)
        Me.chkInactive.TabIndex = 11
        Me.chkInactive.Text = "Inactive"
        '
        'txtItemName
        '
        Me.txtItemName.Location = New System.Drawing.Point(16, 29)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(144, 22)
        Me.txtItemName.TabIndex = 0
        '
        'chkPledge
        '
        Me.chkPledge.Location = New System.Drawing.Point(17, 142)
        Me.chkPledge.Name = "chkPledge"
        Me.chkPledge.Size = New System.Drawing.Size(96, 24)
        Me.chkPledge.TabIndex = 10
        Me.chkPledge.Text = "Pledge"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(168, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Description"
        '
        'grpTaxAmounts
        '
        Me.grpTaxAmounts.Controls.Add(Me.txtTaxFlatAmount)
        Me.grpTaxAmounts.Controls.Add(Me.Label12)
        Me.grpTaxAmounts.Controls.Add(Me.txtTaxPercent)
        Me.grpTaxAmounts.Controls.Add(Me.Label11)
        Me.grpTaxAmounts.Enabled = False
        Me.grpTaxAmounts.Location = New System.Drawing.Point(502, 78)
        Me.grpTaxAmounts.Name = "grpTaxAmounts"
        Me.grpTaxAmounts.Size = New System.Drawing.Size(168, 56)
        Me.grpTaxAmounts.TabIndex = 14
        Me.grpTaxAmounts.TabStop = False
        '
        'txtTaxFlatAmount
        '
        Me.txtTaxFlatAmount.Location = New System.Drawing.Point(80, 24)
        Me.txtTaxFlatAmount.Name = "txtTaxFlatAmount"
        Me.txtTaxFlatAmount.Size = New System.Drawing.Size(80, 22)
        Me.txtTaxFlatAmount.TabIndex = 1
        Me.txtTaxFlatAmount.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(80, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "Flat Amount"
        '
        'txtTaxPercent
        '
        Me.txtTaxPercent.Location = New System.Drawing.Point(8, 24)
        Me.txtTaxPercent.Name = "txtTaxPercent"
        Me.txtTaxPercent.Size = New System.Drawing.Size(48, 22)
        Me.txtTaxPercent.TabIndex = 0
        Me.txtTaxPercent.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Tax %"
        '
        'chkTaxable
        '
        Me.chkTaxable.Location = New System.Drawing.Point(488, 29)
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.Size = New System.Drawing.Size(88, 24)
        Me.chkTaxable.TabIndex = 2
        Me.chkTaxable.Text = "Taxable"
        '
        'chkTaxType
        '
        Me.chkTaxType.Location = New System.Drawing.Point(385, 110)
        Me.chkTaxType.Name = "chkTaxType"
        Me.chkTaxType.Size = New System.Drawing.Size(88, 24)
        Me.chkTaxType.TabIndex = 9
        Me.chkTaxType.Text = "Tax Type"
        '
        'chkDuesType
        '
        Me.chkDuesType.Location = New System.Drawing.Point(17, 110)
        Me.chkDuesType.Name = "chkDuesType"
        Me.chkDuesType.Size = New System.Drawing.Size(96, 24)
        Me.chkDuesType.TabIndex = 6
        Me.chkDuesType.Text = "Dues Type"
        '
        'chkCashBasis
        '
        Me.chkCashBasis.Location = New System.Drawing.Point(273, 110)
        Me.chkCashBasis.Name = "chkCashBasis"
        Me.chkCashBasis.Size = New System.Drawing.Size(96, 24)
        Me.chkCashBasis.TabIndex = 8
        Me.chkCashBasis.Text = "Cash Basis"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Location = New System.Drawing.Point(16, 69)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(144, 22)
        Me.txtUnitPrice.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(260, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Credit Account"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Unit Price"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 221)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Debit Account"
        '
        'txtBaseprice
        '
        Me.txtBaseprice.Location = New System.Drawing.Point(168, 69)
        Me.txtBaseprice.Name = "txtBaseprice"
        Me.txtBaseprice.Size = New System.Drawing.Size(144, 22)
        Me.txtBaseprice.TabIndex = 4
        '
        'chkDeferred
        '
        Me.chkDeferred.Location = New System.Drawing.Point(121, 110)
        Me.chkDeferred.Name = "chkDeferred"
        Me.chkDeferred.Size = New System.Drawing.Size(144, 24)
        Me.chkDeferred.TabIndex = 7
        Me.chkDeferred.Text = "Deferred Revenue"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(168, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Base Price"
        '
        'rdoCredit
        '
        Me.rdoCredit.Checked = True
        Me.rdoCredit.Location = New System.Drawing.Point(354, 150)
        Me.rdoCredit.Name = "rdoCredit"
        Me.rdoCredit.Size = New System.Drawing.Size(64, 16)
        Me.rdoCredit.TabIndex = 13
        Me.rdoCredit.TabStop = True
        Me.rdoCredit.Text = "Credit"
        Me.rdoCredit.Visible = False
        '
        'txtFlatFee
        '
        Me.txtFlatFee.Location = New System.Drawing.Point(320, 69)
        Me.txtFlatFee.Name = "txtFlatFee"
        Me.txtFlatFee.Size = New System.Drawing.Size(152, 22)
        Me.txtFlatFee.TabIndex = 5
        '
        'rdoDebit
        '
        Me.rdoDebit.Location = New System.Drawing.Point(274, 150)
        Me.rdoDebit.Name = "rdoDebit"
        Me.rdoDebit.Size = New System.Drawing.Size(74, 16)
        Me.rdoDebit.TabIndex = 12
        Me.rdoDebit.Text = "Debit"
        Me.rdoDebit.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(320, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Flat Fee"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(271, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Normal Account Balance"
        Me.Label8.Visible = False
        '
        'txtGLAccountNum
        '
        Me.txtGLAccountNum.Location = New System.Drawing.Point(506, 237)
        Me.txtGLAccountNum.Name = "txtGLAccountNum"
        Me.txtGLAccountNum.Size = New System.Drawing.Size(164, 22)
        Me.txtGLAccountNum.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(503, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Custom Field"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.txtProposalURL)
        Me.TabPage2.Controls.Add(Me.txtProposal)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(697, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Proposal Text"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 14)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Proposal URL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 14)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Proposal Text"
        '
        'txtProposalURL
        '
        Me.txtProposalURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProposalURL.Location = New System.Drawing.Point(5, 232)
        Me.txtProposalURL.Name = "txtProposalURL"
        Me.txtProposalURL.Size = New System.Drawing.Size(685, 22)
        Me.txtProposalURL.TabIndex = 1
        '
        'txtProposal
        '
        Me.txtProposal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProposal.Location = New System.Drawing.Point(6, 20)
        Me.txtProposal.Multiline = True
        Me.txtProposal.Name = "txtProposal"
        Me.txtProposal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProposal.Size = New System.Drawing.Size(685, 193)
        Me.txtProposal.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.txtAgreementURL)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.txtAgreement)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(697, 308)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Agreement Text"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 14)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Agreement URL"
        '
        'txtAgreementURL
        '
        Me.txtAgreementURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgreementURL.Location = New System.Drawing.Point(5, 234)
        Me.txtAgreementURL.Name = "txtAgreementURL"
        Me.txtAgreementURL.Size = New System.Drawing.Size(685, 22)
        Me.txtAgreementURL.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 14)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Agreement Text"
        '
        'txtAgreement
        '
        Me.txtAgreement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgreement.Location = New System.Drawing.Point(9, 22)
        Me.txtAgreement.Multiline = True
        Me.txtAgreement.Name = "txtAgreement"
        Me.txtAgreement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAgreement.Size = New System.Drawing.Size(685, 193)
        Me.txtAgreement.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdFieldLookUp)
        Me.TabPage3.Controls.Add(Me.cmdCheckSyntax)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtFormula)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(697, 308)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Proposal Price Formula"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdFieldLookUp
        '
        Me.cmdFieldLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFieldLookUp.Location = New System.Drawing.Point(486, 236)
        Me.cmdFieldLookUp.Name = "cmdFieldLookUp"
        Me.cmdFieldLookUp.Size = New System.Drawing.Size(96, 23)
        Me.cmdFieldLookUp.TabIndex = 12
        Me.cmdFieldLookUp.Text = "Field Lookup"
        Me.cmdFieldLookUp.UseVisualStyleBackColor = True
        '
        'cmdCheckSyntax
        '
        Me.cmdCheckSyntax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCheckSyntax.Location = New System.Drawing.Point(588, 236)
        Me.cmdCheckSyntax.Name = "cmdCheckSyntax"
        Me.cmdCheckSyntax.Size = New System.Drawing.Size(106, 23)
        Me.cmdCheckSyntax.TabIndex = 11
        Me.cmdCheckSyntax.Text = "Check Syntax"
        Me.cmdCheckSyntax.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(483, 14)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "A valid SQL Select statement that can be executed against the Profile_View"
        '
        'txtFormula
        '
        Me.txtFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFormula.Location = New System.Drawing.Point(3, 25)
        Me.txtFormula.Multiline = True
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFormula.Size = New System.Drawing.Size(691, 205)
        Me.txtFormula.TabIndex = 10
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdFieldLookUp2)
        Me.TabPage4.Controls.Add(Me.cmdCheckSyntax2)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.txtRenewalFormula)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(697, 308)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Proposal Renewal Formula"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdFieldLookUp2
        '
        Me.cmdFieldLookUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFieldLookUp2.Location = New System.Drawing.Point(486, 236)
        Me.cmdFieldLookUp2.Name = "cmdFieldLookUp2"
        Me.cmdFieldLookUp2.Size = New System.Drawing.Size(96, 23)
        Me.cmdFieldLookUp2.TabIndex = 16
        Me.cmdFieldLookUp2.Text = "Field Lookup"
        Me.cmdFieldLookUp2.UseVisualStyleBackColor = True
        '
        'cmdCheckSyntax2
        '
        Me.cmdCheckSyntax2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCheckSyntax2.Location = New System.Drawing.Point(588, 236)
        Me.cmdCheckSyntax2.Name = "cmdCheckSyntax2"
        Me.cmdCheckSyntax2.Size = New System.Drawing.Size(106, 23)
        Me.cmdCheckSyntax2.TabIndex = 15
        Me.cmdCheckSyntax2.Text = "Check Syntax"
        Me.cmdCheckSyntax2.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(483, 14)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "A valid SQL Select statement that can be executed against the Profile_View"
        '
        'txtRenewalFormula
        '
        Me.txtRenewalFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRenewalFormula.Location = New System.Drawing.Point(3, 23)
        Me.txtRenewalFormula.Multiline = True
        Me.txtRenewalFormula.Name = "txtRenewalFormula"
        Me.txtRenewalFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRenewalFormula.Size = New System.Drawing.Size(691, 207)
        Me.txtRenewalFormula.TabIndex = 14
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.Label27)
        Me.TabPage6.Controls.Add(Me.listAddedTaxItems)
        Me.TabPage6.Controls.Add(Me.listAvailableTaxItems)
        Me.TabPage6.Controls.Add(Me.cmdRemove)
        Me.TabPage6.Controls.Add(Me.cmdAdd)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(697, 308)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Tax"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(391, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 14)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Assigned Tax Items"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 14)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Available Tax Items"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(110, -8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 14)
        Me.Label27.TabIndex = 25
        '
        'listAddedTaxItems
        '
        Me.listAddedTaxItems.FormattingEnabled = True
        Me.listAddedTaxItems.ItemHeight = 14
        Me.listAddedTaxItems.Location = New System.Drawing.Point(391, 29)
        Me.listAddedTaxItems.Name = "listAddedTaxItems"
        Me.listAddedTaxItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.listAddedTaxItems.Size = New System.Drawing.Size(284, 186)
        Me.listAddedTaxItems.TabIndex = 23
        '
        'listAvailableTaxItems
        '
        Me.listAvailableTaxItems.FormattingEnabled = True
        Me.listAvailableTaxItems.ItemHeight = 14
        Me.listAvailableTaxItems.Location = New System.Drawing.Point(18, 31)
        Me.listAvailableTaxItems.Name = "listAvailableTaxItems"
        Me.listAvailableTaxItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.listAvailableTaxItems.Size = New System.Drawing.Size(284, 186)
        Me.listAvailableTaxItems.TabIndex = 22
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(320, 133)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(52, 23)
        Me.cmdRemove.TabIndex = 21
        Me.cmdRemove.Text = "<<"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(320, 72)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(52, 23)
        Me.cmdAdd.TabIndex = 20
        Me.cmdAdd.Text = ">>"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colItemName2)
        Me.dgCodes.Columns.Add(Me.colDescr2)
        Me.dgCodes.Columns.Add(Me.colUnitPrice2)
        Me.dgCodes.Columns.Add(Me.colBasePrice2)
        Me.dgCodes.Columns.Add(Me.colFlatFee2)
        Me.dgCodes.Columns.Add(Me.colTaxable2)
        Me.dgCodes.Columns.Add(Me.colDuesType2)
        Me.dgCodes.Columns.Add(Me.colGLAccountNum2)
        Me.dgCodes.Columns.Add(Me.colNormalBalance2)
        Me.dgCodes.Columns.Add(Me.colItemNum2)
        Me.dgCodes.Columns.Add(Me.colDeferredRevenue2)
        Me.dgCodes.Columns.Add(Me.colDebitAccount2)
        Me.dgCodes.Columns.Add(Me.colCreditAccount2)
        Me.dgCodes.Columns.Add(Me.colCashBasis2)
        Me.dgCodes.Columns.Add(Me.colTaxType2)
        Me.dgCodes.Columns.Add(Me.colTaxPercent2)
        Me.dgCodes.Columns.Add(Me.colTaxFlatAmount2)
        Me.dgCodes.Columns.Add(Me.colPledge2)
        Me.dgCodes.Columns.Add(Me.colInactive2)
        Me.dgCodes.Columns.Add(Me.colProposalDescr2)
        Me.dgCodes.Columns.Add(Me.colAccountingPackageID2)
        Me.dgCodes.Columns.Add(Me.colPercentNotToDefer2)
        Me.dgCodes.Columns.Add(Me.colQboClassId)
        Me.dgCodes.ContextMenu = Me.ContextMenu1
        Me.dgCodes.DataMember = "RevenueItems"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(16, 406)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(701, 277)
        Me.dgCodes.TabIndex = 34
        '
        'colItemName1
        '
        Me.colItemName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemName1.Title = "Revenue Item"
        Me.colItemName1.VisibleIndex = 0
        Me.colItemName1.Width = 199
        '
        'colDescr1
        '
        Me.colDescr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr1.Title = "Description"
        Me.colDescr1.VisibleIndex = 1
        Me.colDescr1.Width = 202
        '
        'colUnitPrice1
        '
        Me.colUnitPrice1.FormatSpecifier = "c"
        Me.colUnitPrice1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUnitPrice1.Title = "Unit Price"
        Me.colUnitPrice1.VisibleIndex = 2
        Me.colUnitPrice1.Width = 149
        '
        'colBasePrice1
        '
        Me.colBasePrice1.FormatSpecifier = "c"
        Me.colBasePrice1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBasePrice1.Title = "Base Price"
        Me.colBasePrice1.VisibleIndex = 3
        Me.colBasePrice1.Width = 158
        '
        'colFlatFee1
        '
        Me.colFlatFee1.FormatSpecifier = "c"
        Me.colFlatFee1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFlatFee1.Title = "Flat Fee"
        Me.colFlatFee1.VisibleIndex = 4
        Me.colFlatFee1.Width = 159
        '
        'colTaxable1
        '
        Me.colTaxable1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxable1.Title = "Taxable"
        Me.colTaxable1.VisibleIndex = 5
        '
        'colDuesType1
        '
        Me.colDuesType1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDuesType1.Title = "Dues Type"
        Me.colDuesType1.VisibleIndex = 6
        '
        'colGLAccountNum1
        '
        Me.colGLAccountNum1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colGLAccountNum1.Title = "Custom Field"
        Me.colGLAccountNum1.VisibleIndex = 7
        Me.colGLAccountNum1.Width = 146
        '
        'colNormalBalance1
        '
        Me.colNormalBalance1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNormalBalance1.Title = "Normal Balance"
        Me.colNormalBalance1.VisibleIndex = 8
        Me.colNormalBalance1.Width = 127
        '
        'colItemNum1
        '
        Me.colItemNum1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemNum1.Title = "Item Number"
        Me.colItemNum1.VisibleIndex = 9
        '
        'colDeferredRevenue1
        '
        Me.colDeferredRevenue1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDeferredRevenue1.Title = "Deferred Revenue"
        Me.colDeferredRevenue1.VisibleIndex = 10
        Me.colDeferredRevenue1.Width = 163
        '
        'colDebitAccount1
        '
        Me.colDebitAccount1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDebitAccount1.Title = "Debit Account"
        Me.colDebitAccount1.VisibleIndex = 11
        Me.colDebitAccount1.Width = 203
        '
        'colCreditAccount1
        '
        Me.colCreditAccount1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCreditAccount1.Title = "Credit Account"
        Me.colCreditAccount1.VisibleIndex = 12
        Me.colCreditAccount1.Width = 200
        '
        'colCashBasis1
        '
        Me.colCashBasis1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCashBasis1.Title = "Cash Basis"
        Me.colCashBasis1.VisibleIndex = 13
        '
        'colTaxType1
        '
        Me.colTaxType1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxType1.Title = "Tax Type"
        Me.colTaxType1.VisibleIndex = 14
        '
        'colTaxPercent1
        '
        Me.colTaxPercent1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxPercent1.Title = "Tax Percent"
        Me.colTaxPercent1.VisibleIndex = 15
        '
        'colTaxFlatAmount1
        '
        Me.colTaxFlatAmount1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxFlatAmount1.Title = "Tax Flat Amount"
        Me.colTaxFlatAmount1.VisibleIndex = 16
        Me.colTaxFlatAmount1.Width = 155
        '
        'colPledge1
        '
        Me.colPledge1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPledge1.Title = "Pledge"
        Me.colPledge1.VisibleIndex = 17
        '
        'colInactive1
        '
        Me.colInactive1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInactive1.Title = "Inactive"
        Me.colInactive1.VisibleIndex = 18
        '
        'colProposalDescr1
        '
        Me.colProposalDescr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProposalDescr1.Title = "Proposal Description"
        Me.colProposalDescr1.VisibleIndex = 19
        '
        'colAccountingPackageID1
        '
        Me.colAccountingPackageID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAccountingPackageID1.Title = "Accounting Package ID"
        Me.colAccountingPackageID1.VisibleIndex = 20
        Me.colAccountingPackageID1.Width = 200
        '
        'colPercentNotToDefer1
        '
        Me.colPercentNotToDefer1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPercentNotToDefer1.Title = "Percent Not To Defer"
        Me.colPercentNotToDefer1.VisibleIndex = 21
        Me.colPercentNotToDefer1.Width = 159
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnitPrice2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BasePrice2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FlatFee2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Taxable2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DuesType2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GLAccountNum2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NormalBalance2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DeferredRevenue2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAccount2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAccount2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CashBasis2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxType2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxPercent2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxFlatAmount2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Pledge2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProposalDescr2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AccountingPackageID2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PercentNotToDefer2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QboClassId)
        '
        'dsCodes
        '
        Me.dsCodes.DataSetName = "dsRevenueItemCodes"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsCodes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnitPrice2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BasePrice2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FlatFee2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Taxable2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DuesType2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GLAccountNum2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NormalBalance2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DeferredRevenue2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAccount2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAccount2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CashBasis2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxType2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxPercent2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxFlatAmount2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Pledge2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProposalDescr2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AccountingPackageID2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PercentNotToDefer2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QboClassId)
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 0
        Me.colItemName.Width = 366
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 305
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FormatSpecifier = "c"
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 2
        '
        'colBasePrice
        '
        Me.colBasePrice.FormatSpecifier = "c"
        Me.colBasePrice.Title = "Base Price"
        Me.colBasePrice.VisibleIndex = 3
        '
        'colFlatFee
        '
        Me.colFlatFee.FormatSpecifier = "c"
        Me.colFlatFee.Title = "Flat Fee"
        Me.colFlatFee.VisibleIndex = 4
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 5
        '
        'colDuesType
        '
        Me.colDuesType.Title = "Dues Type"
        Me.colDuesType.VisibleIndex = 6
        '
        'colGLAccountNum
        '
        Me.colGLAccountNum.Title = "Custom Field"
        Me.colGLAccountNum.VisibleIndex = 7
        Me.colGLAccountNum.Width = 124
        '
        'colNormalBalance
        '
        Me.colNormalBalance.Title = "NormalBalance"
        Me.colNormalBalance.VisibleIndex = 8
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Item Num"
        Me.colItemNum.VisibleIndex = 9
        '
        'colDeferredRevenue
        '
        Me.colDeferredRevenue.Title = "Deferred Revenue"
        Me.colDeferredRevenue.VisibleIndex = 10
        Me.colDeferredRevenue.Width = 152
        '
        'colDebitAccount
        '
        Me.colDebitAccount.Title = "Debit Account"
        Me.colDebitAccount.VisibleIndex = 11
        Me.colDebitAccount.Width = 148
        '
        'colCreditAccount
        '
        Me.colCreditAccount.Title = "Credit Account"
        Me.colCreditAccount.VisibleIndex = 12
        '
        'colCashBasis
        '
        Me.colCashBasis.Title = "Cash Basis"
        Me.colCashBasis.VisibleIndex = 13
        '
        'colTaxType
        '
        Me.colTaxType.Title = "Tax Type"
        Me.colTaxType.VisibleIndex = 14
        '
        'colTaxPercent
        '
        Me.colTaxPercent.Title = "Tax Percent"
        Me.colTaxPercent.VisibleIndex = 15
        '
        'colTaxFlatAmount
        '
        Me.colTaxFlatAmount.FormatSpecifier = "c"
        Me.colTaxFlatAmount.Title = "Tax Flat Amount"
        Me.colTaxFlatAmount.VisibleIndex = 16
        '
        'colPledge
        '
        Me.colPledge.Title = "Pledge"
        Me.colPledge.VisibleIndex = 17
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 18
        '
        'colProposalDescr
        '
        Me.colProposalDescr.Title = "Proposal Description"
        Me.colProposalDescr.VisibleIndex = 19
        Me.colProposalDescr.Width = 410
        '
        'colAccountingPackageID
        '
        Me.colAccountingPackageID.Title = "Accounting Package ID"
        Me.colAccountingPackageID.VisibleIndex = 20
        Me.colAccountingPackageID.Width = 167
        '
        'colPercentNotToDefer
        '
        Me.colPercentNotToDefer.FormatSpecifier = "n"
        Me.colPercentNotToDefer.Title = "Non Deferable %"
        Me.colPercentNotToDefer.VisibleIndex = 21
        Me.colPercentNotToDefer.Width = 176
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(16, 389)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 14)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Revenue Items:"
        '
        'colItemName2
        '
        Me.colItemName2.Title = "ItemName"
        Me.colItemName2.VisibleIndex = 0
        '
        'colDescr2
        '
        Me.colDescr2.Title = "Descr"
        Me.colDescr2.VisibleIndex = 1
        '
        'colUnitPrice2
        '
        Me.colUnitPrice2.Title = "UnitPrice"
        Me.colUnitPrice2.VisibleIndex = 2
        '
        'colBasePrice2
        '
        Me.colBasePrice2.Title = "BasePrice"
        Me.colBasePrice2.VisibleIndex = 3
        '
        'colFlatFee2
        '
        Me.colFlatFee2.Title = "FlatFee"
        Me.colFlatFee2.VisibleIndex = 4
        '
        'colTaxable2
        '
        Me.colTaxable2.Title = "Taxable"
        Me.colTaxable2.VisibleIndex = 5
        '
        'colDuesType2
        '
        Me.colDuesType2.Title = "DuesType"
        Me.colDuesType2.VisibleIndex = 6
        '
        'colGLAccountNum2
        '
        Me.colGLAccountNum2.Title = "GLAccountNum"
        Me.colGLAccountNum2.VisibleIndex = 7
        '
        'colNormalBalance2
        '
        Me.colNormalBalance2.Title = "NormalBalance"
        Me.colNormalBalance2.VisibleIndex = 8
        '
        'colItemNum2
        '
        Me.colItemNum2.Title = "ItemNum"
        Me.colItemNum2.VisibleIndex = 9
        '
        'colDeferredRevenue2
        '
        Me.colDeferredRevenue2.Title = "DeferredRevenue"
        Me.colDeferredRevenue2.VisibleIndex = 10
        '
        'colDebitAccount2
        '
        Me.colDebitAccount2.Title = "DebitAccount"
        Me.colDebitAccount2.VisibleIndex = 11
        '
        'colCreditAccount2
        '
        Me.colCreditAccount2.Title = "CreditAccount"
        Me.colCreditAccount2.VisibleIndex = 12
        '
        'colCashBasis2
        '
        Me.colCashBasis2.Title = "CashBasis"
        Me.colCashBasis2.VisibleIndex = 13
        '
        'colTaxType2
        '
        Me.colTaxType2.Title = "TaxType"
        Me.colTaxType2.VisibleIndex = 14
        '
        'colTaxPercent2
        '
        Me.colTaxPercent2.Title = "TaxPercent"
        Me.colTaxPercent2.VisibleIndex = 15
        '
        'colTaxFlatAmount2
        '
        Me.colTaxFlatAmount2.Title = "TaxFlatAmount"
        Me.colTaxFlatAmount2.VisibleIndex = 16
        '
        'colPledge2
        '
        Me.colPledge2.Title = "Pledge"
        Me.colPledge2.VisibleIndex = 17
        '
        'colInactive2
        '
        Me.colInactive2.Title = "Inactive"
        Me.colInactive2.VisibleIndex = 18
        '
        'colProposalDescr2
        '
        Me.colProposalDescr2.Title = "ProposalDescr"
        Me.colProposalDescr2.VisibleIndex = 19
        '
        'colAccountingPackageID2
        '
        Me.colAccountingPackageID2.Title = "AccountingPackageID"
        Me.colAccountingPackageID2.VisibleIndex = 20
        '
        'colPercentNotToDefer2
        '
        Me.colPercentNotToDefer2.Title = "PercentNotToDefer"
        Me.colPercentNotToDefer2.VisibleIndex = 21
        '
        'colQboClassId
        '
        Me.colQboClassId.Title = "QboClassId"
        Me.colQboClassId.VisibleIndex = 22
        '
        'ddClass
        '
        Me.ddClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddClass.DropDownWidth = 500
        Me.ddClass.Location = New System.Drawing.Point(314, 278)
        Me.ddClass.Name = "ddClass"
        Me.ddClass.Size = New System.Drawing.Size(356, 21)
        Me.ddClass.TabIndex = 55
        Me.ddClass.Visible = False
        '
        'frmRevenueItemCodes
        '
        Me.ClientSize = New System.Drawing.Size(733, 688)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dgCodes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmRevenueItemCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Revenue Item Codes"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpTaxAmounts.ResumeLayout(False)
        Me.grpTaxAmounts.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
