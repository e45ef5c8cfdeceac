Partial Class frmRevenueRecognition
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRevenueRecognition))
        Me.dgRevenue = New Xceed.Grid.GridControl()
        Me.colRevenueItems_ItemName = New Xceed.Grid.DataBoundColumn()
        Me.colInvoice_ProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colProfile_View_Profile_ReportName = New Xceed.Grid.DataBoundColumn()
        Me.colProfile_View_Profile_ASF = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItem_InvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItem_LineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colDeferralAmount = New Xceed.Grid.DataBoundColumn()
        Me.colFirstMonthRecognizedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colMonthlyDeferredRecognizedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItems_DeferredRevenue = New Xceed.Grid.DataBoundColumn()
        Me.colRecognizedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colUnrecognizedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colNonDeferralAmount = New Xceed.Grid.DataBoundColumn()
        Me.colPercentToDefer = New Xceed.Grid.DataBoundColumn()
        Me.colTranType = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentID = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItem_ItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colPosted = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1RevenueItems_ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Invoice_ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Profile_View_Profile_ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Profile_View_Profile_ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceLineItem_InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceLineItem_LineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DeferralAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FirstMonthRecognizedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MonthlyDeferredRecognizedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItems_DeferredRevenue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RecognizedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnrecognizedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NonDeferralAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PercentToDefer = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TranType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustmentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_StartPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_EndPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceLineItem_ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.DsRevenueRecognition1 = New Belbenix.dsRevenueRecognition()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1RevenueItems_ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Invoice_ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Profile_View_Profile_ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Profile_View_Profile_ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItem_InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItem_LineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DeferralAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FirstMonthRecognizedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MonthlyDeferredRecognizedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItems_DeferredRevenue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RecognizedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnrecognizedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NonDeferralAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PercentToDefer = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TranType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustmentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItem_ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.Group1 = New Xceed.Grid.Group()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.SummaryRow2 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow2RevenueItems_ItemName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Invoice_ProfileID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Profile_View_Profile_ReportName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Profile_View_Profile_ASF = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2InvoiceLineItem_InvoiceNum = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2InvoiceLineItem_LineItemID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2DeferralAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2FirstMonthRecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2MonthlyDeferredRecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2RevenueItems_DeferredRevenue = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2RecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2UnrecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2NonDeferralAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2PercentToDefer = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2TranType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2ApplyDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2AdjustmentID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Amount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2ServicePeriod_StartPeriod = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2ServicePeriod_EndPeriod = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2InvoiceLineItem_ItemNum = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Posted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2DatePosted = New Xceed.Grid.SummaryCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1RevenueItems_ItemName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Invoice_ProfileID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Profile_View_Profile_ReportName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Profile_View_Profile_ASF = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1InvoiceLineItem_InvoiceNum = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1InvoiceLineItem_LineItemID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1DeferralAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1FirstMonthRecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1MonthlyDeferredRecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1RevenueItems_DeferredRevenue = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1RecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1UnrecognizedAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1NonDeferralAmount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1PercentToDefer = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1TranType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ApplyDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1AdjustmentID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Amount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ServicePeriod_StartPeriod = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1ServicePeriod_EndPeriod = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1InvoiceLineItem_ItemNum = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Posted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1DatePosted = New Xceed.Grid.SummaryCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuPostDeferredRevenueRecognitionEntries = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.chkDeferredRevOnly = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstRevenueItems = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.txtInvoiceNumbers = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddStartMonth = New System.Windows.Forms.ComboBox()
        Me.ddAsOfMonth = New System.Windows.Forms.ComboBox()
        Me.ddEndMonth = New System.Windows.Forms.ComboBox()
        Me.ddStartYear = New System.Windows.Forms.ComboBox()
        Me.ddAsOfYear = New System.Windows.Forms.ComboBox()
        Me.ddEndYear = New System.Windows.Forms.ComboBox()
        Me.chkPostedTransactionsOnly = New System.Windows.Forms.CheckBox()
        Me.colSalesID = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1SalesID = New Xceed.Grid.ColumnManagerCell()
        Me.cellSummaryRow1SalesID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2SalesID = New Xceed.Grid.SummaryCell()
        Me.celldataRowTemplate1SalesID = New Xceed.Grid.DataCell()
        Me.colRevenueItems_DuesType = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1RevenueItems_DuesType = New Xceed.Grid.ColumnManagerCell()
        Me.cellSummaryRow1RevenueItems_DuesType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2RevenueItems_DuesType = New Xceed.Grid.SummaryCell()
        Me.celldataRowTemplate1RevenueItems_DuesType = New Xceed.Grid.DataCell()
        Me.colRevenueGroup_RevenueGroupID = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1RevenueGroup_RevenueGroupID = New Xceed.Grid.ColumnManagerCell()
        Me.cellSummaryRow1RevenueGroup_RevenueGroupID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2RevenueGroup_RevenueGroupID = New Xceed.Grid.SummaryCell()
        Me.celldataRowTemplate1RevenueGroup_RevenueGroupID = New Xceed.Grid.DataCell()
        Me.colRevenueGroup_RevenueGroup = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1RevenueGroup_RevenueGroup = New Xceed.Grid.ColumnManagerCell()
        Me.cellSummaryRow1RevenueGroup_RevenueGroup = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2RevenueGroup_RevenueGroup = New Xceed.Grid.SummaryCell()
        Me.celldataRowTemplate1RevenueGroup_RevenueGroup = New Xceed.Grid.DataCell()
        CType(Me.dgRevenue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueRecognition1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgRevenue
        '
        Me.dgRevenue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgRevenue.Columns.Add(Me.colRevenueItems_ItemName)
        Me.dgRevenue.Columns.Add(Me.colInvoice_ProfileID)
        Me.dgRevenue.Columns.Add(Me.colProfile_View_Profile_ReportName)
        Me.dgRevenue.Columns.Add(Me.colProfile_View_Profile_ASF)
        Me.dgRevenue.Columns.Add(Me.colInvoiceLineItem_InvoiceNum)
        Me.dgRevenue.Columns.Add(Me.colInvoiceLineItem_LineItemID)
        Me.dgRevenue.Columns.Add(Me.colDeferralAmount)
        Me.dgRevenue.Columns.Add(Me.colFirstMonthRecognizedAmount)
        Me.dgRevenue.Columns.Add(Me.colMonthlyDeferredRecognizedAmount)
        Me.dgRevenue.Columns.Add(Me.colRevenueItems_DeferredRevenue)
        Me.dgRevenue.Columns.Add(Me.colRecognizedAmount)
        Me.dgRevenue.Columns.Add(Me.colUnrecognizedAmount)
        Me.dgRevenue.Columns.Add(Me.colNonDeferralAmount)
        Me.dgRevenue.Columns.Add(Me.colPercentToDefer)
        Me.dgRevenue.Columns.Add(Me.colTranType)
        Me.dgRevenue.Columns.Add(Me.colApplyDate)
        Me.dgRevenue.Columns.Add(Me.colAdjustmentID)
        Me.dgRevenue.Columns.Add(Me.colAmount)
        Me.dgRevenue.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgRevenue.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgRevenue.Columns.Add(Me.colInvoiceLineItem_ItemNum)
        Me.dgRevenue.Columns.Add(Me.colPosted)
        Me.dgRevenue.Columns.Add(Me.colDatePosted)
        Me.dgRevenue.Columns.Add(Me.colSalesID)
        Me.dgRevenue.Columns.Add(Me.colRevenueItems_DuesType)
        Me.dgRevenue.Columns.Add(Me.colRevenueGroup_RevenueGroupID)
        Me.dgRevenue.Columns.Add(Me.colRevenueGroup_RevenueGroup)
        Me.dgRevenue.DataMember = "Invoice_View"
        Me.dgRevenue.DataRowTemplate = Me.dataRowTemplate1
        Me.dgRevenue.DataSource = Me.DsRevenueRecognition1
        Me.dgRevenue.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgRevenue.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgRevenue.GroupTemplates.Add(Me.Group1)
        Me.dgRevenue.HeaderRows.Add(Me.SummaryRow1)
        Me.dgRevenue.Location = New System.Drawing.Point(13, 191)
        Me.dgRevenue.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgRevenue.Name = "dgRevenue"
        Me.dgRevenue.ReadOnly = True
        Me.dgRevenue.Size = New System.Drawing.Size(825, 415)
        Me.dgRevenue.TabIndex = 0
        '
        'colRevenueItems_ItemName
        '
        Me.colRevenueItems_ItemName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueItems_ItemName.Title = "Revenue Item Name"
        Me.colRevenueItems_ItemName.VisibleIndex = 2
        Me.colRevenueItems_ItemName.Width = 223
        Me.colRevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'colInvoice_ProfileID
        '
        Me.colInvoice_ProfileID.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colInvoice_ProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoice_ProfileID.Title = "ProfileID"
        Me.colInvoice_ProfileID.VisibleIndex = 4
        Me.colInvoice_ProfileID.Width = 100
        Me.colInvoice_ProfileID.Initialize("Invoice_ProfileID")
        '
        'colProfile_View_Profile_ReportName
        '
        Me.colProfile_View_Profile_ReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfile_View_Profile_ReportName.Title = "Profile Name"
        Me.colProfile_View_Profile_ReportName.VisibleIndex = 5
        Me.colProfile_View_Profile_ReportName.Width = 202
        Me.colProfile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'colProfile_View_Profile_ASF
        '
        Me.colProfile_View_Profile_ASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfile_View_Profile_ASF.Title = "ASF"
        Me.colProfile_View_Profile_ASF.Visible = False
        Me.colProfile_View_Profile_ASF.VisibleIndex = 6
        Me.colProfile_View_Profile_ASF.Width = 116
        Me.colProfile_View_Profile_ASF.Initialize("Profile_View_Profile_ASF")
        '
        'colInvoiceLineItem_InvoiceNum
        '
        Me.colInvoiceLineItem_InvoiceNum.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colInvoiceLineItem_InvoiceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceLineItem_InvoiceNum.Title = "Invoice Num"
        Me.colInvoiceLineItem_InvoiceNum.VisibleIndex = 7
        Me.colInvoiceLineItem_InvoiceNum.Width = 127
        Me.colInvoiceLineItem_InvoiceNum.Initialize("InvoiceLineItem_InvoiceNum")
        '
        'colInvoiceLineItem_LineItemID
        '
        Me.colInvoiceLineItem_LineItemID.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colInvoiceLineItem_LineItemID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceLineItem_LineItemID.Title = "Line Item ID"
        Me.colInvoiceLineItem_LineItemID.VisibleIndex = 8
        Me.colInvoiceLineItem_LineItemID.Initialize("InvoiceLineItem_LineItemID")
        '
        'colDeferralAmount
        '
        Me.colDeferralAmount.FormatSpecifier = "c"
        Me.colDeferralAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDeferralAmount.Title = "Deferral Amount"
        Me.colDeferralAmount.VisibleIndex = 16
        Me.colDeferralAmount.Width = 162
        Me.colDeferralAmount.Initialize("DeferralAmount")
        '
        'colFirstMonthRecognizedAmount
        '
        Me.colFirstMonthRecognizedAmount.FormatSpecifier = "c"
        Me.colFirstMonthRecognizedAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFirstMonthRecognizedAmount.Title = "First Month Recognized Amount"
        Me.colFirstMonthRecognizedAmount.VisibleIndex = 18
        Me.colFirstMonthRecognizedAmount.Width = 161
        Me.colFirstMonthRecognizedAmount.Initialize("FirstMonthRecognizedAmount")
        '
        'colMonthlyDeferredRecognizedAmount
        '
        Me.colMonthlyDeferredRecognizedAmount.FormatSpecifier = "c"
        Me.colMonthlyDeferredRecognizedAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMonthlyDeferredRecognizedAmount.Title = "Monthly Deferral Amount"
        Me.colMonthlyDeferredRecognizedAmount.VisibleIndex = 19
        Me.colMonthlyDeferredRecognizedAmount.Width = 134
        Me.colMonthlyDeferredRecognizedAmount.Initialize("MonthlyDeferredRecognizedAmount")
        '
        'colRevenueItems_DeferredRevenue
        '
        Me.colRevenueItems_DeferredRevenue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueItems_DeferredRevenue.Title = "Deferred Revenue Item"
        Me.colRevenueItems_DeferredRevenue.VisibleIndex = 14
        Me.colRevenueItems_DeferredRevenue.Width = 107
        Me.colRevenueItems_DeferredRevenue.Initialize("RevenueItems_DeferredRevenue")
        '
        'colRecognizedAmount
        '
        Me.colRecognizedAmount.FormatSpecifier = "c"
        Me.colRecognizedAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRecognizedAmount.Title = "Recognized Amount"
        Me.colRecognizedAmount.VisibleIndex = 21
        Me.colRecognizedAmount.Width = 175
        Me.colRecognizedAmount.Initialize("RecognizedAmount")
        '
        'colUnrecognizedAmount
        '
        Me.colUnrecognizedAmount.FormatSpecifier = "c"
        Me.colUnrecognizedAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUnrecognizedAmount.Title = "Unrecognized Amount"
        Me.colUnrecognizedAmount.VisibleIndex = 22
        Me.colUnrecognizedAmount.Width = 167
        Me.colUnrecognizedAmount.Initialize("UnrecognizedAmount")
        '
        'colNonDeferralAmount
        '
        Me.colNonDeferralAmount.FormatSpecifier = "c"
        Me.colNonDeferralAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNonDeferralAmount.Title = "Non Deferral Amount"
        Me.colNonDeferralAmount.VisibleIndex = 17
        Me.colNonDeferralAmount.Width = 151
        Me.colNonDeferralAmount.Initialize("NonDeferralAmount")
        '
        'colPercentToDefer
        '
        Me.colPercentToDefer.FormatSpecifier = "p"
        Me.colPercentToDefer.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colPercentToDefer.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPercentToDefer.Title = "Percent To Defer"
        Me.colPercentToDefer.VisibleIndex = 15
        Me.colPercentToDefer.Width = 79
        Me.colPercentToDefer.Initialize("PercentToDefer")
        '
        'colTranType
        '
        Me.colTranType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTranType.Title = "Tran Type"
        Me.colTranType.VisibleIndex = 1
        Me.colTranType.Width = 121
        Me.colTranType.Initialize("TranType")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colApplyDate.Title = "ApplyDate"
        Me.colApplyDate.VisibleIndex = 0
        Me.colApplyDate.Width = 89
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colAdjustmentID
        '
        Me.colAdjustmentID.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colAdjustmentID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAdjustmentID.Title = "Adjustment ID"
        Me.colAdjustmentID.VisibleIndex = 9
        Me.colAdjustmentID.Initialize("AdjustmentID")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount.Title = "Transaction Amount"
        Me.colAmount.VisibleIndex = 20
        Me.colAmount.Width = 151
        Me.colAmount.Initialize("Amount")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 10
        Me.colServicePeriod_StartPeriod.Width = 109
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 11
        Me.colServicePeriod_EndPeriod.Width = 120
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colInvoiceLineItem_ItemNum
        '
        Me.colInvoiceLineItem_ItemNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceLineItem_ItemNum.Title = "Revenue Item Num"
        Me.colInvoiceLineItem_ItemNum.VisibleIndex = 3
        Me.colInvoiceLineItem_ItemNum.Width = 89
        Me.colInvoiceLineItem_ItemNum.Initialize("InvoiceLineItem_ItemNum")
        '
        'colPosted
        '
        Me.colPosted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPosted.Title = "Posted"
        Me.colPosted.VisibleIndex = 12
        Me.colPosted.Width = 55
        Me.colPosted.Initialize("Posted")
        '
        'colDatePosted
        '
        Me.colDatePosted.FormatSpecifier = "d"
        Me.colDatePosted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDatePosted.Title = "Date Posted"
        Me.colDatePosted.VisibleIndex = 13
        Me.colDatePosted.Width = 120
        Me.colDatePosted.Initialize("DatePosted")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItems_ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Invoice_ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Profile_View_Profile_ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Profile_View_Profile_ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceLineItem_InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceLineItem_LineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DeferralAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FirstMonthRecognizedAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MonthlyDeferredRecognizedAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItems_DeferredRevenue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RecognizedAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnrecognizedAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NonDeferralAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PercentToDefer)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustmentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceLineItem_ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItems_DuesType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueGroup_RevenueGroupID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueGroup_RevenueGroup)
        Me.dataRowTemplate1.Height = 18
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1RevenueItems_ItemName
        '
        Me.celldataRowTemplate1RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'celldataRowTemplate1Invoice_ProfileID
        '
        Me.celldataRowTemplate1Invoice_ProfileID.Initialize("Invoice_ProfileID")
        '
        'celldataRowTemplate1Profile_View_Profile_ReportName
        '
        Me.celldataRowTemplate1Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'celldataRowTemplate1Profile_View_Profile_ASF
        '
        Me.celldataRowTemplate1Profile_View_Profile_ASF.Initialize("Profile_View_Profile_ASF")
        '
        'celldataRowTemplate1InvoiceLineItem_InvoiceNum
        '
        Me.celldataRowTemplate1InvoiceLineItem_InvoiceNum.Initialize("InvoiceLineItem_InvoiceNum")
        '
        'celldataRowTemplate1InvoiceLineItem_LineItemID
        '
        Me.celldataRowTemplate1InvoiceLineItem_LineItemID.Initialize("InvoiceLineItem_LineItemID")
        '
        'celldataRowTemplate1DeferralAmount
        '
        Me.celldataRowTemplate1DeferralAmount.Initialize("DeferralAmount")
        '
        'celldataRowTemplate1FirstMonthRecognizedAmount
        '
        Me.celldataRowTemplate1FirstMonthRecognizedAmount.Initialize("FirstMonthRecognizedAmount")
        '
        'celldataRowTemplate1MonthlyDeferredRecognizedAmount
        '
        Me.celldataRowTemplate1MonthlyDeferredRecognizedAmount.Initialize("MonthlyDeferredRecognizedAmount")
        '
        'celldataRowTemplate1RevenueItems_DeferredRevenue
        '
        Me.celldataRowTemplate1RevenueItems_DeferredRevenue.Initialize("RevenueItems_DeferredRevenue")
        '
        'celldataRowTemplate1RecognizedAmount
        '
        Me.celldataRowTemplate1RecognizedAmount.Initialize("RecognizedAmount")
        '
        'celldataRowTemplate1UnrecognizedAmount
        '
        Me.celldataRowTemplate1UnrecognizedAmount.Initialize("UnrecognizedAmount")
        '
        'celldataRowTemplate1NonDeferralAmount
        '
        Me.celldataRowTemplate1NonDeferralAmount.Initialize("NonDeferralAmount")
        '
        'celldataRowTemplate1PercentToDefer
        '
        Me.celldataRowTemplate1PercentToDefer.Initialize("PercentToDefer")
        '
        'celldataRowTemplate1TranType
        '
        Me.celldataRowTemplate1TranType.Initialize("TranType")
        '
        'celldataRowTemplate1ApplyDate
        '
        Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
        '
        'celldataRowTemplate1AdjustmentID
        '
        Me.celldataRowTemplate1AdjustmentID.Initialize("AdjustmentID")
        '
        'celldataRowTemplate1Amount
        '
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1ServicePeriod_StartPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'celldataRowTemplate1ServicePeriod_EndPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'celldataRowTemplate1InvoiceLineItem_ItemNum
        '
        Me.celldataRowTemplate1InvoiceLineItem_ItemNum.Initialize("InvoiceLineItem_ItemNum")
        '
        'celldataRowTemplate1Posted
        '
        Me.celldataRowTemplate1Posted.Initialize("Posted")
        '
        'celldataRowTemplate1DatePosted
        '
        Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
        '
        'DsRevenueRecognition1
        '
        Me.DsRevenueRecognition1.DataSetName = "dsRevenueRecognition"
        Me.DsRevenueRecognition1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.AllowGroupingModification = False
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupByRow1.ReadOnly = True
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItems_ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Invoice_ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Profile_View_Profile_ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Profile_View_Profile_ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItem_InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItem_LineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DeferralAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FirstMonthRecognizedAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MonthlyDeferredRecognizedAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItems_DeferredRevenue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RecognizedAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnrecognizedAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NonDeferralAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PercentToDefer)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustmentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItem_ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItems_DuesType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueGroup_RevenueGroupID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueGroup_RevenueGroup)
        Me.ColumnManagerRow1.Height = 42
        '
        'cellColumnManagerRow1RevenueItems_ItemName
        '
        Me.cellColumnManagerRow1RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'cellColumnManagerRow1Invoice_ProfileID
        '
        Me.cellColumnManagerRow1Invoice_ProfileID.Initialize("Invoice_ProfileID")
        '
        'cellColumnManagerRow1Profile_View_Profile_ReportName
        '
        Me.cellColumnManagerRow1Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'cellColumnManagerRow1Profile_View_Profile_ASF
        '
        Me.cellColumnManagerRow1Profile_View_Profile_ASF.Initialize("Profile_View_Profile_ASF")
        '
        'cellColumnManagerRow1InvoiceLineItem_InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceLineItem_InvoiceNum.Initialize("InvoiceLineItem_InvoiceNum")
        '
        'cellColumnManagerRow1InvoiceLineItem_LineItemID
        '
        Me.cellColumnManagerRow1InvoiceLineItem_LineItemID.Initialize("InvoiceLineItem_LineItemID")
        '
        'cellColumnManagerRow1DeferralAmount
        '
        Me.cellColumnManagerRow1DeferralAmount.Initialize("DeferralAmount")
        '
        'cellColumnManagerRow1FirstMonthRecognizedAmount
        '
        Me.cellColumnManagerRow1FirstMonthRecognizedAmount.Initialize("FirstMonthRecognizedAmount")
        '
        'cellColumnManagerRow1MonthlyDeferredRecognizedAmount
        '
        Me.cellColumnManagerRow1MonthlyDeferredRecognizedAmount.Initialize("MonthlyDeferredRecognizedAmount")
        '
        'cellColumnManagerRow1RevenueItems_DeferredRevenue
        '
        Me.cellColumnManagerRow1RevenueItems_DeferredRevenue.Initialize("RevenueItems_DeferredRevenue")
        '
        'cellColumnManagerRow1RecognizedAmount
        '
        Me.cellColumnManagerRow1RecognizedAmount.Initialize("RecognizedAmount")
        '
        'cellColumnManagerRow1UnrecognizedAmount
        '
        Me.cellColumnManagerRow1UnrecognizedAmount.Initialize("UnrecognizedAmount")
        '
        'cellColumnManagerRow1NonDeferralAmount
        '
        Me.cellColumnManagerRow1NonDeferralAmount.Initialize("NonDeferralAmount")
        '
        'cellColumnManagerRow1PercentToDefer
        '
        Me.cellColumnManagerRow1PercentToDefer.Initialize("PercentToDefer")
        '
        'cellColumnManagerRow1TranType
        '
        Me.cellColumnManagerRow1TranType.Initialize("TranType")
        '
        'cellColumnManagerRow1ApplyDate
        '
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow1AdjustmentID
        '
        Me.cellColumnManagerRow1AdjustmentID.Initialize("AdjustmentID")
        '
        'cellColumnManagerRow1Amount
        '
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        '
        'cellColumnManagerRow1ServicePeriod_StartPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellColumnManagerRow1ServicePeriod_EndPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellColumnManagerRow1InvoiceLineItem_ItemNum
        '
        Me.cellColumnManagerRow1InvoiceLineItem_ItemNum.Initialize("InvoiceLineItem_ItemNum")
        '
        'cellColumnManagerRow1Posted
        '
        Me.cellColumnManagerRow1Posted.Initialize("Posted")
        '
        'cellColumnManagerRow1DatePosted
        '
        Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
        '
        'Group1
        '
        Me.Group1.Collapsed = True
        Me.Group1.GroupBy = "RevenueItems_ItemName"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        Me.Group1.HeaderRows.Add(Me.SummaryRow2)
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.TitleFormat = "%GroupTitle% - %DataRowCount% item(s)"
        '
        'SummaryRow2
        '
        Me.SummaryRow2.BackColor = System.Drawing.SystemColors.Info
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RevenueItems_ItemName)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Invoice_ProfileID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Profile_View_Profile_ReportName)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Profile_View_Profile_ASF)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2InvoiceLineItem_InvoiceNum)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2InvoiceLineItem_LineItemID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2DeferralAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2FirstMonthRecognizedAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2MonthlyDeferredRecognizedAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RevenueItems_DeferredRevenue)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RecognizedAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2UnrecognizedAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2NonDeferralAmount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2PercentToDefer)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2TranType)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2ApplyDate)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2AdjustmentID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Amount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2ServicePeriod_StartPeriod)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2ServicePeriod_EndPeriod)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2InvoiceLineItem_ItemNum)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Posted)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2DatePosted)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2SalesID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RevenueItems_DuesType)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RevenueGroup_RevenueGroupID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2RevenueGroup_RevenueGroup)
        Me.SummaryRow2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.SummaryRow2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SummaryRow2.Height = 25
        Me.SummaryRow2.RunningStatGroupLevel = -1
        Me.SummaryRow2.TextFormat = "%GroupTitle% Totals:"
        Me.SummaryRow2.Trimming = System.Drawing.StringTrimming.EllipsisPath
        Me.SummaryRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        Me.SummaryRow2.VisibleWhenCollapsed = True
        '
        'cellSummaryRow2RevenueItems_ItemName
        '
        Me.cellSummaryRow2RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'cellSummaryRow2Invoice_ProfileID
        '
        Me.cellSummaryRow2Invoice_ProfileID.Initialize("Invoice_ProfileID")
        '
        'cellSummaryRow2Profile_View_Profile_ReportName
        '
        Me.cellSummaryRow2Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'cellSummaryRow2Profile_View_Profile_ASF
        '
        Me.cellSummaryRow2Profile_View_Profile_ASF.Initialize("Profile_View_Profile_ASF")
        '
        'cellSummaryRow2InvoiceLineItem_InvoiceNum
        '
        Me.cellSummaryRow2InvoiceLineItem_InvoiceNum.Initialize("InvoiceLineItem_InvoiceNum")
        '
        'cellSummaryRow2InvoiceLineItem_LineItemID
        '
        Me.cellSummaryRow2InvoiceLineItem_LineItemID.Initialize("InvoiceLineItem_LineItemID")
        '
        'cellSummaryRow2DeferralAmount
        '
        Me.cellSummaryRow2DeferralAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2DeferralAmount.Initialize("DeferralAmount")
        '
        'cellSummaryRow2FirstMonthRecognizedAmount
        '
        Me.cellSummaryRow2FirstMonthRecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2FirstMonthRecognizedAmount.Initialize("FirstMonthRecognizedAmount")
        '
        'cellSummaryRow2MonthlyDeferredRecognizedAmount
        '
        Me.cellSummaryRow2MonthlyDeferredRecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2MonthlyDeferredRecognizedAmount.Initialize("MonthlyDeferredRecognizedAmount")
        '
        'cellSummaryRow2RevenueItems_DeferredRevenue
        '
        Me.cellSummaryRow2RevenueItems_DeferredRevenue.Initialize("RevenueItems_DeferredRevenue")
        '
        'cellSummaryRow2RecognizedAmount
        '
        Me.cellSummaryRow2RecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2RecognizedAmount.Initialize("RecognizedAmount")
        '
        'cellSummaryRow2UnrecognizedAmount
        '
        Me.cellSummaryRow2UnrecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2UnrecognizedAmount.Initialize("UnrecognizedAmount")
        '
        'cellSummaryRow2NonDeferralAmount
        '
        Me.cellSummaryRow2NonDeferralAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2NonDeferralAmount.Initialize("NonDeferralAmount")
        '
        'cellSummaryRow2PercentToDefer
        '
        Me.cellSummaryRow2PercentToDefer.Initialize("PercentToDefer")
        '
        'cellSummaryRow2TranType
        '
        Me.cellSummaryRow2TranType.Initialize("TranType")
        '
        'cellSummaryRow2ApplyDate
        '
        Me.cellSummaryRow2ApplyDate.Initialize("ApplyDate")
        '
        'cellSummaryRow2AdjustmentID
        '
        Me.cellSummaryRow2AdjustmentID.Initialize("AdjustmentID")
        '
        'cellSummaryRow2Amount
        '
        Me.cellSummaryRow2Amount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2Amount.Initialize("Amount")
        '
        'cellSummaryRow2ServicePeriod_StartPeriod
        '
        Me.cellSummaryRow2ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellSummaryRow2ServicePeriod_EndPeriod
        '
        Me.cellSummaryRow2ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellSummaryRow2InvoiceLineItem_ItemNum
        '
        Me.cellSummaryRow2InvoiceLineItem_ItemNum.Initialize("InvoiceLineItem_ItemNum")
        '
        'cellSummaryRow2Posted
        '
        Me.cellSummaryRow2Posted.Initialize("Posted")
        '
        'cellSummaryRow2DatePosted
        '
        Me.cellSummaryRow2DatePosted.Initialize("DatePosted")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.BackColor = System.Drawing.SystemColors.Info
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RevenueItems_ItemName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Invoice_ProfileID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Profile_View_Profile_ReportName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Profile_View_Profile_ASF)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1InvoiceLineItem_InvoiceNum)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1InvoiceLineItem_LineItemID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1DeferralAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1FirstMonthRecognizedAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1MonthlyDeferredRecognizedAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RevenueItems_DeferredRevenue)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RecognizedAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1UnrecognizedAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1NonDeferralAmount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1PercentToDefer)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1TranType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ApplyDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1AdjustmentID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Amount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ServicePeriod_StartPeriod)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1ServicePeriod_EndPeriod)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1InvoiceLineItem_ItemNum)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Posted)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1DatePosted)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1SalesID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RevenueItems_DuesType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RevenueGroup_RevenueGroupID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1RevenueGroup_RevenueGroup)
        Me.SummaryRow1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryRow1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SummaryRow1.Height = 25
        Me.SummaryRow1.RunningStatGroupLevel = -1
        Me.SummaryRow1.TextFormat = "Grand Totals:"
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        Me.SummaryRow1.Visible = True
        Me.SummaryRow1.VisibleWhenCollapsed = True
        '
        'cellSummaryRow1RevenueItems_ItemName
        '
        Me.cellSummaryRow1RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'cellSummaryRow1Invoice_ProfileID
        '
        Me.cellSummaryRow1Invoice_ProfileID.Initialize("Invoice_ProfileID")
        '
        'cellSummaryRow1Profile_View_Profile_ReportName
        '
        Me.cellSummaryRow1Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'cellSummaryRow1Profile_View_Profile_ASF
        '
        Me.cellSummaryRow1Profile_View_Profile_ASF.Initialize("Profile_View_Profile_ASF")
        '
        'cellSummaryRow1InvoiceLineItem_InvoiceNum
        '
        Me.cellSummaryRow1InvoiceLineItem_InvoiceNum.Initialize("InvoiceLineItem_InvoiceNum")
        '
        'cellSummaryRow1InvoiceLineItem_LineItemID
        '
        Me.cellSummaryRow1InvoiceLineItem_LineItemID.Initialize("InvoiceLineItem_LineItemID")
        '
        'cellSummaryRow1DeferralAmount
        '
        Me.cellSummaryRow1DeferralAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1DeferralAmount.Initialize("DeferralAmount")
        '
        'cellSummaryRow1FirstMonthRecognizedAmount
        '
        Me.cellSummaryRow1FirstMonthRecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1FirstMonthRecognizedAmount.Initialize("FirstMonthRecognizedAmount")
        '
        'cellSummaryRow1MonthlyDeferredRecognizedAmount
        '
        Me.cellSummaryRow1MonthlyDeferredRecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1MonthlyDeferredRecognizedAmount.Initialize("MonthlyDeferredRecognizedAmount")
        '
        'cellSummaryRow1RevenueItems_DeferredRevenue
        '
        Me.cellSummaryRow1RevenueItems_DeferredRevenue.Initialize("RevenueItems_DeferredRevenue")
        '
        'cellSummaryRow1RecognizedAmount
        '
        Me.cellSummaryRow1RecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1RecognizedAmount.Initialize("RecognizedAmount")
        '
        'cellSummaryRow1UnrecognizedAmount
        '
        Me.cellSummaryRow1UnrecognizedAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1UnrecognizedAmount.Initialize("UnrecognizedAmount")
        '
        'cellSummaryRow1NonDeferralAmount
        '
        Me.cellSummaryRow1NonDeferralAmount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1NonDeferralAmount.Initialize("NonDeferralAmount")
        '
        'cellSummaryRow1PercentToDefer
        '
        Me.cellSummaryRow1PercentToDefer.Initialize("PercentToDefer")
        '
        'cellSummaryRow1TranType
        '
        Me.cellSummaryRow1TranType.Initialize("TranType")
        '
        'cellSummaryRow1ApplyDate
        '
        Me.cellSummaryRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellSummaryRow1AdjustmentID
        '
        Me.cellSummaryRow1AdjustmentID.Initialize("AdjustmentID")
        '
        'cellSummaryRow1Amount
        '
        Me.cellSummaryRow1Amount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Amount.Initialize("Amount")
        '
        'cellSummaryRow1ServicePeriod_StartPeriod
        '
        Me.cellSummaryRow1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellSummaryRow1ServicePeriod_EndPeriod
        '
        Me.cellSummaryRow1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellSummaryRow1InvoiceLineItem_ItemNum
        '
        Me.cellSummaryRow1InvoiceLineItem_ItemNum.Initialize("InvoiceLineItem_ItemNum")
        '
        'cellSummaryRow1Posted
        '
        Me.cellSummaryRow1Posted.Initialize("Posted")
        '
        'cellSummaryRow1DatePosted
        '
        Me.cellSummaryRow1DatePosted.Initialize("DatePosted")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.mnuPostDeferredRevenueRecognitionEntries})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Invoice"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "View Profile"
        '
        'mnuPostDeferredRevenueRecognitionEntries
        '
        Me.mnuPostDeferredRevenueRecognitionEntries.Index = 2
        Me.mnuPostDeferredRevenueRecognitionEntries.Text = "Post Deferred Revenue Recognition Entries"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(484, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Report as of month:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(484, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Calculate revenue from:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(217, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Revenue Recognition Summary:"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(763, 162)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(75, 23)
        Me.cmdRefresh.TabIndex = 6
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'chkDeferredRevOnly
        '
        Me.chkDeferredRevOnly.AutoSize = True
        Me.chkDeferredRevOnly.Checked = True
        Me.chkDeferredRevOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeferredRevOnly.Location = New System.Drawing.Point(486, 165)
        Me.chkDeferredRevOnly.Name = "chkDeferredRevOnly"
        Me.chkDeferredRevOnly.Size = New System.Drawing.Size(253, 18)
        Me.chkDeferredRevOnly.TabIndex = 7
        Me.chkDeferredRevOnly.Text = "Display deferred revenue items only"
        Me.chkDeferredRevOnly.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(484, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Calculate revenue to:"
        '
        'lstRevenueItems
        '
        Me.lstRevenueItems.Enabled = False
        Me.lstRevenueItems.FormattingEnabled = True
        Me.lstRevenueItems.ItemHeight = 14
        Me.lstRevenueItems.Location = New System.Drawing.Point(13, 56)
        Me.lstRevenueItems.Name = "lstRevenueItems"
        Me.lstRevenueItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstRevenueItems.Size = New System.Drawing.Size(465, 102)
        Me.lstRevenueItems.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Revenue Items:"
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Checked = True
        Me.chkSelectAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectAll.Location = New System.Drawing.Point(395, 34)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(82, 18)
        Me.chkSelectAll.TabIndex = 12
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'txtInvoiceNumbers
        '
        Me.txtInvoiceNumbers.Location = New System.Drawing.Point(135, 163)
        Me.txtInvoiceNumbers.Name = "txtInvoiceNumbers"
        Me.txtInvoiceNumbers.Size = New System.Drawing.Size(342, 22)
        Me.txtInvoiceNumbers.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Invoice Numbers:"
        '
        'ddStartMonth
        '
        Me.ddStartMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddStartMonth.FormattingEnabled = True
        Me.ddStartMonth.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "April", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.ddStartMonth.Location = New System.Drawing.Point(648, 59)
        Me.ddStartMonth.Name = "ddStartMonth"
        Me.ddStartMonth.Size = New System.Drawing.Size(87, 22)
        Me.ddStartMonth.TabIndex = 15
        '
        'ddAsOfMonth
        '
        Me.ddAsOfMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAsOfMonth.FormattingEnabled = True
        Me.ddAsOfMonth.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "April", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.ddAsOfMonth.Location = New System.Drawing.Point(648, 86)
        Me.ddAsOfMonth.Name = "ddAsOfMonth"
        Me.ddAsOfMonth.Size = New System.Drawing.Size(87, 22)
        Me.ddAsOfMonth.TabIndex = 16
        '
        'ddEndMonth
        '
        Me.ddEndMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddEndMonth.FormattingEnabled = True
        Me.ddEndMonth.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "April", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.ddEndMonth.Location = New System.Drawing.Point(648, 115)
        Me.ddEndMonth.Name = "ddEndMonth"
        Me.ddEndMonth.Size = New System.Drawing.Size(87, 22)
        Me.ddEndMonth.TabIndex = 17
        '
        'ddStartYear
        '
        Me.ddStartYear.FormattingEnabled = True
        Me.ddStartYear.Location = New System.Drawing.Point(751, 59)
        Me.ddStartYear.Name = "ddStartYear"
        Me.ddStartYear.Size = New System.Drawing.Size(87, 22)
        Me.ddStartYear.TabIndex = 18
        '
        'ddAsOfYear
        '
        Me.ddAsOfYear.FormattingEnabled = True
        Me.ddAsOfYear.Location = New System.Drawing.Point(751, 86)
        Me.ddAsOfYear.Name = "ddAsOfYear"
        Me.ddAsOfYear.Size = New System.Drawing.Size(87, 22)
        Me.ddAsOfYear.TabIndex = 19
        '
        'ddEndYear
        '
        Me.ddEndYear.FormattingEnabled = True
        Me.ddEndYear.Location = New System.Drawing.Point(751, 115)
        Me.ddEndYear.Name = "ddEndYear"
        Me.ddEndYear.Size = New System.Drawing.Size(87, 22)
        Me.ddEndYear.TabIndex = 20
        '
        'chkPostedTransactionsOnly
        '
        Me.chkPostedTransactionsOnly.AutoSize = True
        Me.chkPostedTransactionsOnly.Checked = True
        Me.chkPostedTransactionsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPostedTransactionsOnly.Location = New System.Drawing.Point(487, 142)
        Me.chkPostedTransactionsOnly.Name = "chkPostedTransactionsOnly"
        Me.chkPostedTransactionsOnly.Size = New System.Drawing.Size(231, 18)
        Me.chkPostedTransactionsOnly.TabIndex = 21
        Me.chkPostedTransactionsOnly.Text = "Display only posted transactions"
        Me.chkPostedTransactionsOnly.UseVisualStyleBackColor = True
        '
        'colSalesID
        '
        Me.colSalesID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSalesID.Title = "Sales ID"
        Me.colSalesID.VisibleIndex = 23
        Me.colSalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow1SalesID
        '
        Me.cellColumnManagerRow1SalesID.Initialize("SalesID")
        '
        'cellSummaryRow1SalesID
        '
        Me.cellSummaryRow1SalesID.Initialize("SalesID")
        '
        'cellSummaryRow2SalesID
        '
        Me.cellSummaryRow2SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate1SalesID
        '
        Me.celldataRowTemplate1SalesID.Initialize("SalesID")
        '
        'colRevenueItems_DuesType
        '
        Me.colRevenueItems_DuesType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueItems_DuesType.Title = "Dues Type"
        Me.colRevenueItems_DuesType.VisibleIndex = 24
        Me.colRevenueItems_DuesType.Initialize("RevenueItems_DuesType")
        '
        'cellColumnManagerRow1RevenueItems_DuesType
        '
        Me.cellColumnManagerRow1RevenueItems_DuesType.Initialize("RevenueItems_DuesType")
        '
        'cellSummaryRow1RevenueItems_DuesType
        '
        Me.cellSummaryRow1RevenueItems_DuesType.Initialize("RevenueItems_DuesType")
        '
        'cellSummaryRow2RevenueItems_DuesType
        '
        Me.cellSummaryRow2RevenueItems_DuesType.Initialize("RevenueItems_DuesType")
        '
        'celldataRowTemplate1RevenueItems_DuesType
        '
        Me.celldataRowTemplate1RevenueItems_DuesType.Initialize("RevenueItems_DuesType")
        '
        'colRevenueGroup_RevenueGroupID
        '
        Me.colRevenueGroup_RevenueGroupID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueGroup_RevenueGroupID.Title = "Revenue Group ID"
        Me.colRevenueGroup_RevenueGroupID.VisibleIndex = 25
        Me.colRevenueGroup_RevenueGroupID.Initialize("RevenueGroup_RevenueGroupID")
        '
        'cellColumnManagerRow1RevenueGroup_RevenueGroupID
        '
        Me.cellColumnManagerRow1RevenueGroup_RevenueGroupID.Initialize("RevenueGroup_RevenueGroupID")
        '
        'cellSummaryRow1RevenueGroup_RevenueGroupID
        '
        Me.cellSummaryRow1RevenueGroup_RevenueGroupID.Initialize("RevenueGroup_RevenueGroupID")
        '
        'cellSummaryRow2RevenueGroup_RevenueGroupID
        '
        Me.cellSummaryRow2RevenueGroup_RevenueGroupID.Initialize("RevenueGroup_RevenueGroupID")
        '
        'celldataRowTemplate1RevenueGroup_RevenueGroupID
        '
        Me.celldataRowTemplate1RevenueGroup_RevenueGroupID.Initialize("RevenueGroup_RevenueGroupID")
        '
        'colRevenueGroup_RevenueGroup
        '
        Me.colRevenueGroup_RevenueGroup.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueGroup_RevenueGroup.Title = "Revenue Group"
        Me.colRevenueGroup_RevenueGroup.VisibleIndex = 26
        Me.colRevenueGroup_RevenueGroup.Initialize("RevenueGroup_RevenueGroup")
        '
        'cellColumnManagerRow1RevenueGroup_RevenueGroup
        '
        Me.cellColumnManagerRow1RevenueGroup_RevenueGroup.Initialize("RevenueGroup_RevenueGroup")
        '
        'cellSummaryRow1RevenueGroup_RevenueGroup
        '
        Me.cellSummaryRow1RevenueGroup_RevenueGroup.Initialize("RevenueGroup_RevenueGroup")
        '
        'cellSummaryRow2RevenueGroup_RevenueGroup
        '
        Me.cellSummaryRow2RevenueGroup_RevenueGroup.Initialize("RevenueGroup_RevenueGroup")
        '
        'celldataRowTemplate1RevenueGroup_RevenueGroup
        '
        Me.celldataRowTemplate1RevenueGroup_RevenueGroup.Initialize("RevenueGroup_RevenueGroup")
        '
        'frmRevenueRecognition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(851, 618)
        Me.Controls.Add(Me.chkPostedTransactionsOnly)
        Me.Controls.Add(Me.ddEndYear)
        Me.Controls.Add(Me.ddAsOfYear)
        Me.Controls.Add(Me.ddStartYear)
        Me.Controls.Add(Me.ddEndMonth)
        Me.Controls.Add(Me.ddAsOfMonth)
        Me.Controls.Add(Me.ddStartMonth)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtInvoiceNumbers)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lstRevenueItems)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkDeferredRevOnly)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgRevenue)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmRevenueRecognition"
        Me.Text = "Revenue Recognition"
        CType(Me.dgRevenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueRecognition1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
