<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoicesAutoGenerateResults
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoicesAutoGenerateResults))
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgManualHandling = New Xceed.Grid.GridControl()
        Me.colProfileID2 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName2 = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem2 = New Xceed.Grid.DataBoundColumn()
        Me.mnuInvoicesNotGeneratedManual = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.cellDataRow1ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow1ProfileName = New Xceed.Grid.DataCell()
        Me.cellDataRow1RevenueItem = New Xceed.Grid.DataCell()
        Me.dsInvoicesNotGeneratedManual = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.dgServicePeriod = New Xceed.Grid.GridControl()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName1 = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem1 = New Xceed.Grid.DataBoundColumn()
        Me.mnuInvoicesNotGeneratedServicePeriod = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.DataRow2 = New Xceed.Grid.DataRow()
        Me.cellDataRow2ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow2ProfileName = New Xceed.Grid.DataCell()
        Me.cellDataRow2RevenueItem = New Xceed.Grid.DataCell()
        Me.dsInvoicesNotGeneratedServicePeriod = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dsInvoicesGenerated = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.dgInvoicesGenerated = New Xceed.Grid.GridControl()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.colLineItemAmount = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.mnuInvoicesGenerated = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.DataRow3 = New Xceed.Grid.DataRow()
        Me.cellDataRow3RevenueItem = New Xceed.Grid.DataCell()
        Me.cellDataRow3LineItemAmount = New Xceed.Grid.DataCell()
        Me.cellDataRow3InvoiceNum = New Xceed.Grid.DataCell()
        Me.cellDataRow3ProfileName = New Xceed.Grid.DataCell()
        Me.cellDataRow3ProfileID = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LineItemAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExport1 = New System.Windows.Forms.Button()
        Me.cmdExcelExport2 = New System.Windows.Forms.Button()
        Me.cmdExcelExport3 = New System.Windows.Forms.Button()
        CType(Me.dgManualHandling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInvoicesNotGeneratedManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgServicePeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInvoicesNotGeneratedServicePeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInvoicesGenerated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgInvoicesGenerated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(16, 536)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(152, 23)
        Me.cmdDone.TabIndex = 4
        Me.cmdDone.Text = "Done"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "INVOICE GENERATION RESULTS"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Invoices Generated"
        '
        'dgManualHandling
        '
        Me.dgManualHandling.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgManualHandling.Columns.Add(Me.colProfileID2)
        Me.dgManualHandling.Columns.Add(Me.colProfileName2)
        Me.dgManualHandling.Columns.Add(Me.colRevenueItem2)
        Me.dgManualHandling.ContextMenu = Me.mnuInvoicesNotGeneratedManual
        Me.dgManualHandling.DataMember = "Table1"
        Me.dgManualHandling.DataRowTemplate = Me.DataRow1
        Me.dgManualHandling.DataSource = Me.dsInvoicesNotGeneratedManual
        Me.dgManualHandling.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgManualHandling.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgManualHandling.Location = New System.Drawing.Point(16, 240)
        Me.dgManualHandling.Name = "dgManualHandling"
        Me.dgManualHandling.Size = New System.Drawing.Size(720, 112)
        Me.dgManualHandling.TabIndex = 12
        '
        'colProfileID2
        '
        Me.colProfileID2.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileID2.Title = "Profile ID"
        Me.colProfileID2.VisibleIndex = 2
        Me.colProfileID2.Initialize(CType("ProfileID", String))
        '
        'colProfileName2
        '
        Me.colProfileName2.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileName2.Title = "Profile Name"
        Me.colProfileName2.VisibleIndex = 0
        Me.colProfileName2.Width = 229
        Me.colProfileName2.Initialize(CType("ProfileName", String))
        '
        'colRevenueItem2
        '
        Me.colRevenueItem2.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colRevenueItem2.Title = "Revenue Item"
        Me.colRevenueItem2.VisibleIndex = 1
        Me.colRevenueItem2.Width = 189
        Me.colRevenueItem2.Initialize(CType("RevenueItem", String))
        '
        'mnuInvoicesNotGeneratedManual
        '
        Me.mnuInvoicesNotGeneratedManual.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "View Profiles"
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProfileID)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProfileName)
        Me.DataRow1.Cells.Add(Me.cellDataRow1RevenueItem)
        '
        'cellDataRow1ProfileID
        '
        Me.cellDataRow1ProfileID.Initialize(CType("ProfileID", String))
        '
        'cellDataRow1ProfileName
        '
        Me.cellDataRow1ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellDataRow1RevenueItem
        '
        Me.cellDataRow1RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'dsInvoicesNotGeneratedManual
        '
        Me.dsInvoicesNotGeneratedManual.DataSetName = "NewDataSet"
        Me.dsInvoicesNotGeneratedManual.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsInvoicesNotGeneratedManual.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn6, Me.DataColumn7, Me.DataColumn11})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "ProfileName"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "RevenueItem"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ProfileID"
        Me.DataColumn11.DataType = GetType(Integer)
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RevenueItem)
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize(CType("ProfileID", String))
        '
        'cellColumnManagerRow2ProfileName
        '
        Me.cellColumnManagerRow2ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellColumnManagerRow2RevenueItem
        '
        Me.cellColumnManagerRow2RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'dgServicePeriod
        '
        Me.dgServicePeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgServicePeriod.Columns.Add(Me.colProfileID1)
        Me.dgServicePeriod.Columns.Add(Me.colProfileName1)
        Me.dgServicePeriod.Columns.Add(Me.colRevenueItem1)
        Me.dgServicePeriod.ContextMenu = Me.mnuInvoicesNotGeneratedServicePeriod
        Me.dgServicePeriod.DataMember = "Table1"
        Me.dgServicePeriod.DataRowTemplate = Me.DataRow2
        Me.dgServicePeriod.DataSource = Me.dsInvoicesNotGeneratedServicePeriod
        Me.dgServicePeriod.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgServicePeriod.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgServicePeriod.Location = New System.Drawing.Point(16, 408)
        Me.dgServicePeriod.Name = "dgServicePeriod"
        Me.dgServicePeriod.Size = New System.Drawing.Size(720, 120)
        Me.dgServicePeriod.TabIndex = 13
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "Profile ID"
        Me.colProfileID1.VisibleIndex = 2
        Me.colProfileID1.Initialize(CType("ProfileID", String))
        '
        'colProfileName1
        '
        Me.colProfileName1.Title = "Profile Name"
        Me.colProfileName1.VisibleIndex = 0
        Me.colProfileName1.Width = 228
        Me.colProfileName1.Initialize(CType("ProfileName", String))
        '
        'colRevenueItem1
        '
        Me.colRevenueItem1.Title = "Revenue Item"
        Me.colRevenueItem1.VisibleIndex = 1
        Me.colRevenueItem1.Width = 195
        Me.colRevenueItem1.Initialize(CType("RevenueItem", String))
        '
        'mnuInvoicesNotGeneratedServicePeriod
        '
        Me.mnuInvoicesNotGeneratedServicePeriod.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "View Profiles"
        '
        'DataRow2
        '
        Me.DataRow2.Cells.Add(Me.cellDataRow2ProfileID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ProfileName)
        Me.DataRow2.Cells.Add(Me.cellDataRow2RevenueItem)
        '
        'cellDataRow2ProfileID
        '
        Me.cellDataRow2ProfileID.Initialize(CType("ProfileID", String))
        '
        'cellDataRow2ProfileName
        '
        Me.cellDataRow2ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellDataRow2RevenueItem
        '
        Me.cellDataRow2RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'dsInvoicesNotGeneratedServicePeriod
        '
        Me.dsInvoicesNotGeneratedServicePeriod.DataSetName = "NewDataSet"
        Me.dsInvoicesNotGeneratedServicePeriod.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsInvoicesNotGeneratedServicePeriod.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ProfileName"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "RevenueItem"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ProfileID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3RevenueItem)
        '
        'cellColumnManagerRow3ProfileID
        '
        Me.cellColumnManagerRow3ProfileID.Initialize(CType("ProfileID", String))
        '
        'cellColumnManagerRow3ProfileName
        '
        Me.cellColumnManagerRow3ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellColumnManagerRow3RevenueItem
        '
        Me.cellColumnManagerRow3RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(16, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(480, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Invoices not generated because they requiring manual handling"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(16, 360)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(632, 48)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'dsInvoicesGenerated
        '
        Me.dsInvoicesGenerated.DataSetName = "dsInvoicesGenerated"
        Me.dsInvoicesGenerated.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsInvoicesGenerated.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ProfileName"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "RevenueItem"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "LineItemAmount"
        Me.DataColumn3.DataType = GetType(Double)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "InvoiceNum"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ProfileID"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'dgInvoicesGenerated
        '
        Me.dgInvoicesGenerated.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInvoicesGenerated.Columns.Add(Me.colRevenueItem)
        Me.dgInvoicesGenerated.Columns.Add(Me.colLineItemAmount)
        Me.dgInvoicesGenerated.Columns.Add(Me.colInvoiceNum)
        Me.dgInvoicesGenerated.Columns.Add(Me.colProfileName)
        Me.dgInvoicesGenerated.Columns.Add(Me.colProfileID)
        Me.dgInvoicesGenerated.ContextMenu = Me.mnuInvoicesGenerated
        Me.dgInvoicesGenerated.DataMember = "Table1"
        Me.dgInvoicesGenerated.DataRowTemplate = Me.DataRow3
        Me.dgInvoicesGenerated.DataSource = Me.dsInvoicesGenerated
        Me.dgInvoicesGenerated.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgInvoicesGenerated.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgInvoicesGenerated.Location = New System.Drawing.Point(16, 48)
        Me.dgInvoicesGenerated.Name = "dgInvoicesGenerated"
        Me.dgInvoicesGenerated.ReadOnly = True
        Me.dgInvoicesGenerated.Size = New System.Drawing.Size(720, 160)
        Me.dgInvoicesGenerated.TabIndex = 16
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "Revenue Item"
        Me.colRevenueItem.VisibleIndex = 1
        Me.colRevenueItem.Width = 181
        Me.colRevenueItem.Initialize(CType("RevenueItem", String))
        '
        'colLineItemAmount
        '
        Me.colLineItemAmount.Title = "Line Item Amount"
        Me.colLineItemAmount.VisibleIndex = 2
        Me.colLineItemAmount.Width = 141
        Me.colLineItemAmount.Initialize(CType("LineItemAmount", String))
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "Invoice Num"
        Me.colInvoiceNum.VisibleIndex = 3
        Me.colInvoiceNum.Width = 119
        Me.colInvoiceNum.Initialize(CType("InvoiceNum", String))
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 0
        Me.colProfileName.Width = 229
        Me.colProfileName.Initialize(CType("ProfileName", String))
        '
        'colProfileID
        '
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 4
        Me.colProfileID.Initialize(CType("ProfileID", String))
        '
        'mnuInvoicesGenerated
        '
        Me.mnuInvoicesGenerated.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Profiles"
        '
        'DataRow3
        '
        Me.DataRow3.Cells.Add(Me.cellDataRow3RevenueItem)
        Me.DataRow3.Cells.Add(Me.cellDataRow3LineItemAmount)
        Me.DataRow3.Cells.Add(Me.cellDataRow3InvoiceNum)
        Me.DataRow3.Cells.Add(Me.cellDataRow3ProfileName)
        Me.DataRow3.Cells.Add(Me.cellDataRow3ProfileID)
        '
        'cellDataRow3RevenueItem
        '
        Me.cellDataRow3RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'cellDataRow3LineItemAmount
        '
        Me.cellDataRow3LineItemAmount.Initialize(CType("LineItemAmount", String))
        '
        'cellDataRow3InvoiceNum
        '
        Me.cellDataRow3InvoiceNum.Initialize(CType("InvoiceNum", String))
        '
        'cellDataRow3ProfileName
        '
        Me.cellDataRow3ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellDataRow3ProfileID
        '
        Me.cellDataRow3ProfileID.Initialize(CType("ProfileID", String))
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LineItemAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        '
        'cellColumnManagerRow1RevenueItem
        '
        Me.cellColumnManagerRow1RevenueItem.Initialize(CType("RevenueItem", String))
        '
        'cellColumnManagerRow1LineItemAmount
        '
        Me.cellColumnManagerRow1LineItemAmount.Initialize(CType("LineItemAmount", String))
        '
        'cellColumnManagerRow1InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceNum.Initialize(CType("InvoiceNum", String))
        '
        'cellColumnManagerRow1ProfileName
        '
        Me.cellColumnManagerRow1ProfileName.Initialize(CType("ProfileName", String))
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize(CType("ProfileID", String))
        '
        'cmdExcelExport1
        '
        Me.cmdExcelExport1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport1.Image = CType(resources.GetObject("cmdExcelExport1.Image"), System.Drawing.Image)
        Me.cmdExcelExport1.Location = New System.Drawing.Point(712, 24)
        Me.cmdExcelExport1.Name = "cmdExcelExport1"
        Me.cmdExcelExport1.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport1.TabIndex = 30
        '
        'cmdExcelExport2
        '
        Me.cmdExcelExport2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport2.Image = CType(resources.GetObject("cmdExcelExport2.Image"), System.Drawing.Image)
        Me.cmdExcelExport2.Location = New System.Drawing.Point(712, 216)
        Me.cmdExcelExport2.Name = "cmdExcelExport2"
        Me.cmdExcelExport2.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport2.TabIndex = 31
        '
        'cmdExcelExport3
        '
        Me.cmdExcelExport3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport3.Image = CType(resources.GetObject("cmdExcelExport3.Image"), System.Drawing.Image)
        Me.cmdExcelExport3.Location = New System.Drawing.Point(712, 384)
        Me.cmdExcelExport3.Name = "cmdExcelExport3"
        Me.cmdExcelExport3.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport3.TabIndex = 32
        '
        'frmInvoicesAutoGenerateResults
        '
        Me.ClientSize = New System.Drawing.Size(752, 562)
        Me.Controls.Add(Me.cmdExcelExport3)
        Me.Controls.Add(Me.cmdExcelExport2)
        Me.Controls.Add(Me.cmdExcelExport1)
        Me.Controls.Add(Me.dgInvoicesGenerated)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dgServicePeriod)
        Me.Controls.Add(Me.dgManualHandling)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdDone)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmInvoicesAutoGenerateResults"
        Me.Text = "Invoice Auto Generation Results"
        CType(Me.dgManualHandling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInvoicesNotGeneratedManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgServicePeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInvoicesNotGeneratedServicePeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInvoicesGenerated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgInvoicesGenerated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgManualHandling As Xceed.Grid.GridControl
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dgServicePeriod As Xceed.Grid.GridControl
    Friend WithEvents DataRow2 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dsInvoicesGenerated As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataRow3 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colRevenueItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents colLineItemAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1LineItemAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3LineItemAmount As Xceed.Grid.DataCell
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents colProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3ProfileName As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3ProfileID As Xceed.Grid.DataCell
    Friend WithEvents dgInvoicesGenerated As Xceed.Grid.GridControl
    Friend WithEvents dsInvoicesNotGeneratedManual As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents dsInvoicesNotGeneratedServicePeriod As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colProfileName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2ProfileName As Xceed.Grid.DataCell
    Friend WithEvents colRevenueItem1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents colProfileID2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colProfileName2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1ProfileName As Xceed.Grid.DataCell
    Friend WithEvents colRevenueItem2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents cmdExcelExport1 As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExport2 As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExport3 As System.Windows.Forms.Button
    Friend WithEvents mnuInvoicesGenerated As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuInvoicesNotGeneratedManual As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuInvoicesNotGeneratedServicePeriod As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
End Class
