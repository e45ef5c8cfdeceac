<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOpportunityBrowser
    Inherits Belbenix.WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesOpportunityBrowser))
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daSales = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ddProbability = New System.Windows.Forms.ComboBox()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.DsSalesOpportunityUsers1 = New Belbenix.dsSalesOpportunityUsers()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.DsSaleOpportunityRevenueItems1 = New Belbenix.dsSaleOpportunityRevenueItems()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dteEstimatedClose = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkLost = New System.Windows.Forms.CheckBox()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dgSales = New Xceed.Grid.GridControl()
        Me.Column1 = New Xceed.Grid.Column()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colWorkingWithProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colReferredByProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItemName = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUserName = New Xceed.Grid.DataBoundColumn()
        Me.colSalesID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colWorkingWithProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colReferredByProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colProbability = New Xceed.Grid.DataBoundColumn()
        Me.colEsitmatedClose = New Xceed.Grid.DataBoundColumn()
        Me.colEstimatedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colClosed = New Xceed.Grid.DataBoundColumn()
        Me.colClosedDate = New Xceed.Grid.DataBoundColumn()
        Me.colExpired = New Xceed.Grid.DataBoundColumn()
        Me.colExpireDate = New Xceed.Grid.DataBoundColumn()
        Me.colActualAmount = New Xceed.Grid.DataBoundColumn()
        Me.colSource = New Xceed.Grid.DataBoundColumn()
        Me.colLost = New Xceed.Grid.DataBoundColumn()
        Me.colLostDate = New Xceed.Grid.DataBoundColumn()
        Me.colLostReason = New Xceed.Grid.DataBoundColumn()
        Me.colStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedBy = New Xceed.Grid.DataBoundColumn()
        Me.colLastChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colLastChangeDate = New Xceed.Grid.DataBoundColumn()
        Me.colInitialPayment = New Xceed.Grid.DataBoundColumn()
        Me.colCustomers = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colEmployees = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkingWithProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReferredByProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToUserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalesID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkingWithProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReferredByProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Probability = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EsitmatedClose = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EstimatedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Closed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ClosedDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expired = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ExpireDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ActualAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Source = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Lost = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LostDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LostReason = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Started = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateStarted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreatedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LastChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LastChangeDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InitialPayment = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Customers = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Employees = New Xceed.Grid.DataCell()
        Me.DsSalesOpportunitiesAndProfiles1 = New Belbenix.dsSalesOpportunitiesAndProfiles()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkingWithProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReferredByProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToUserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalesID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkingWithProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReferredByProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Probability = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EsitmatedClose = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EstimatedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ClosedDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expired = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ExpireDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ActualAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Source = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Lost = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LostDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LostReason = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreatedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LastChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LastChangeDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InitialPayment = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Customers = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Employees = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumn1 = New Xceed.Grid.DataCell()
        CType(Me.DsSalesOpportunityUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSaleOpportunityRevenueItems1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSalesOpportunitiesAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daSales
        '
        Me.daSales.SelectCommand = Me.SqlSelectCommand1
        Me.daSales.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SalesOpportunity", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("WorkingWithProfileName", "WorkingWithProfileName"), New System.Data.Common.DataColumnMapping("ReferredByProfileName", "ReferredByProfileName"), New System.Data.Common.DataColumnMapping("RevenueItemName", "RevenueItemName"), New System.Data.Common.DataColumnMapping("AssignedToUserName", "AssignedToUserName"), New System.Data.Common.DataColumnMapping("SalesID", "SalesID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("WorkingWithProfileID", "WorkingWithProfileID"), New System.Data.Common.DataColumnMapping("ReferredByProfileID", "ReferredByProfileID"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Probability", "Probability"), New System.Data.Common.DataColumnMapping("EsitmatedClose", "EsitmatedClose"), New System.Data.Common.DataColumnMapping("EstimatedAmount", "EstimatedAmount"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("Closed", "Closed"), New System.Data.Common.DataColumnMapping("ClosedDate", "ClosedDate"), New System.Data.Common.DataColumnMapping("Expired", "Expired"), New System.Data.Common.DataColumnMapping("ExpireDate", "ExpireDate"), New System.Data.Common.DataColumnMapping("ActualAmount", "ActualAmount"), New System.Data.Common.DataColumnMapping("Source", "Source"), New System.Data.Common.DataColumnMapping("Lost", "Lost"), New System.Data.Common.DataColumnMapping("LostDate", "LostDate"), New System.Data.Common.DataColumnMapping("LostReason", "LostReason"), New System.Data.Common.DataColumnMapping("Started", "Started"), New System.Data.Common.DataColumnMapping("DateStarted", "DateStarted"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("CreatedBy", "CreatedBy"), New System.Data.Common.DataColumnMapping("LastChangedBy", "LastChangedBy"), New System.Data.Common.DataColumnMapping("LastChangeDate", "LastChangeDate"), New System.Data.Common.DataColumnMapping("InitialPayment", "InitialPayment")})})
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(17, 222)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(77, 23)
        Me.cmdRefresh.TabIndex = 1
        Me.cmdRefresh.Text = "Preview"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(19, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 16)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Status/Probability"
        '
        'ddProbability
        '
        Me.ddProbability.Location = New System.Drawing.Point(226, 82)
        Me.ddProbability.Name = "ddProbability"
        Me.ddProbability.Size = New System.Drawing.Size(471, 22)
        Me.ddProbability.TabIndex = 2
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.DataSource = Me.DsSalesOpportunityUsers1
        Me.ddAssignedTo.DisplayMember = "Users.UserName"
        Me.ddAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAssignedTo.Location = New System.Drawing.Point(226, 26)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(471, 22)
        Me.ddAssignedTo.TabIndex = 0
        Me.ddAssignedTo.ValueMember = "Users.UserNum"
        '
        'DsSalesOpportunityUsers1
        '
        Me.DsSalesOpportunityUsers1.DataSetName = "dsSalesOpportunityUsers"
        Me.DsSalesOpportunityUsers1.EnforceConstraints = False
        Me.DsSalesOpportunityUsers1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSalesOpportunityUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(19, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 16)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Assigned To"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataSource = Me.DsSaleOpportunityRevenueItems1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.Location = New System.Drawing.Point(226, 54)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(471, 22)
        Me.ddRevenueItem.TabIndex = 1
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsSaleOpportunityRevenueItems1
        '
        Me.DsSaleOpportunityRevenueItems1.DataSetName = "dsSaleOpportunityRevenueItems"
        Me.DsSaleOpportunityRevenueItems1.EnforceConstraints = False
        Me.DsSaleOpportunityRevenueItems1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSaleOpportunityRevenueItems1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Product (Revenue Item)"
        '
        'daUsers
        '
        Me.daUsers.SelectCommand = Me.SqlSelectCommand3
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("UserName", "UserName")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT UserNum, UserName FROM Users"
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlCommand1
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dteEstimatedClose
        '
        Me.dteEstimatedClose.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEstimatedClose.Location = New System.Drawing.Point(226, 110)
        Me.dteEstimatedClose.Name = "dteEstimatedClose"
        Me.dteEstimatedClose.Size = New System.Drawing.Size(110, 22)
        Me.dteEstimatedClose.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 16)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Estimated Close Greater Than:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkLost)
        Me.GroupBox1.Controls.Add(Me.chkClosed)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dteEstimatedClose)
        Me.GroupBox1.Controls.Add(Me.ddRevenueItem)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.ddAssignedTo)
        Me.GroupBox1.Controls.Add(Me.ddProbability)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(716, 186)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales Opportunity Criteria:"
        '
        'chkLost
        '
        Me.chkLost.AutoSize = True
        Me.chkLost.Location = New System.Drawing.Point(22, 159)
        Me.chkLost.Name = "chkLost"
        Me.chkLost.Size = New System.Drawing.Size(181, 18)
        Me.chkLost.TabIndex = 5
        Me.chkLost.Text = "Lost Sales Opportunities"
        Me.chkLost.UseVisualStyleBackColor = True
        '
        'chkClosed
        '
        Me.chkClosed.AutoSize = True
        Me.chkClosed.Location = New System.Drawing.Point(22, 135)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.Size = New System.Drawing.Size(197, 18)
        Me.chkClosed.TabIndex = 4
        Me.chkClosed.Text = "Closed Sales Opportunities"
        Me.chkClosed.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 14)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "SELECT SALES OPPORTUNITIES"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(100, 222)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(77, 23)
        Me.cmdSelect.TabIndex = 2
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Email Selected Profiles"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Update Selected Sales Opp(s) Estimated Close Date"
        '
        'dgSales
        '
        Me.dgSales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgSales.Columns.Add(Me.Column1)
        Me.dgSales.Columns.Add(Me.colProfileName)
        Me.dgSales.Columns.Add(Me.colWorkingWithProfileName)
        Me.dgSales.Columns.Add(Me.colReferredByProfileName)
        Me.dgSales.Columns.Add(Me.colRevenueItemName)
        Me.dgSales.Columns.Add(Me.colAssignedToUserName)
        Me.dgSales.Columns.Add(Me.colSalesID)
        Me.dgSales.Columns.Add(Me.colProfileID)
        Me.dgSales.Columns.Add(Me.colWorkingWithProfileID)
        Me.dgSales.Columns.Add(Me.colReferredByProfileID)
        Me.dgSales.Columns.Add(Me.colItemNum)
        Me.dgSales.Columns.Add(Me.colProbability)
        Me.dgSales.Columns.Add(Me.colEsitmatedClose)
        Me.dgSales.Columns.Add(Me.colEstimatedAmount)
        Me.dgSales.Columns.Add(Me.colDescr)
        Me.dgSales.Columns.Add(Me.colAssignedTo)
        Me.dgSales.Columns.Add(Me.colClosed)
        Me.dgSales.Columns.Add(Me.colClosedDate)
        Me.dgSales.Columns.Add(Me.colExpired)
        Me.dgSales.Columns.Add(Me.colExpireDate)
        Me.dgSales.Columns.Add(Me.colActualAmount)
        Me.dgSales.Columns.Add(Me.colSource)
        Me.dgSales.Columns.Add(Me.colLost)
        Me.dgSales.Columns.Add(Me.colLostDate)
        Me.dgSales.Columns.Add(Me.colLostReason)
        Me.dgSales.Columns.Add(Me.colStarted)
        Me.dgSales.Columns.Add(Me.colDateStarted)
        Me.dgSales.Columns.Add(Me.colDateCreated)
        Me.dgSales.Columns.Add(Me.colDateChanged)
        Me.dgSales.Columns.Add(Me.colCreatedBy)
        Me.dgSales.Columns.Add(Me.colLastChangedBy)
        Me.dgSales.Columns.Add(Me.colLastChangeDate)
        Me.dgSales.Columns.Add(Me.colInitialPayment)
        Me.dgSales.Columns.Add(Me.colCustomers)
        Me.dgSales.Columns.Add(Me.colMember)
        Me.dgSales.Columns.Add(Me.colEmployees)
        Me.dgSales.DataMember = "SalesOpportunity"
        Me.dgSales.DataRowTemplate = Me.dataRowTemplate1
        Me.dgSales.DataSource = Me.DsSalesOpportunitiesAndProfiles1
        Me.dgSales.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgSales.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgSales.Location = New System.Drawing.Point(13, 251)
        Me.dgSales.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgSales.Name = "dgSales"
        Me.dgSales.ReadOnly = True
        Me.dgSales.Size = New System.Drawing.Size(716, 249)
        Me.dgSales.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.Title = "Last Activity Date"
        Me.Column1.VisibleIndex = 32
        Me.Column1.Initialize("Column1", GetType(String))
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 1
        Me.colProfileName.Width = 236
        Me.colProfileName.Initialize("ProfileName")
        '
        'colWorkingWithProfileName
        '
        Me.colWorkingWithProfileName.Title = "Working With Profile Name"
        Me.colWorkingWithProfileName.VisibleIndex = 4
        Me.colWorkingWithProfileName.Width = 198
        Me.colWorkingWithProfileName.Initialize("WorkingWithProfileName")
        '
        'colReferredByProfileName
        '
        Me.colReferredByProfileName.Title = "Referred By Profile Name"
        Me.colReferredByProfileName.VisibleIndex = 6
        Me.colReferredByProfileName.Width = 213
        Me.colReferredByProfileName.Initialize("ReferredByProfileName")
        '
        'colRevenueItemName
        '
        Me.colRevenueItemName.Title = "Revenue Item"
        Me.colRevenueItemName.VisibleIndex = 2
        Me.colRevenueItemName.Width = 298
        Me.colRevenueItemName.Initialize("RevenueItemName")
        '
        'colAssignedToUserName
        '
        Me.colAssignedToUserName.Title = "Assigned To User Name"
        Me.colAssignedToUserName.VisibleIndex = 7
        Me.colAssignedToUserName.Width = 206
        Me.colAssignedToUserName.Initialize("AssignedToUserName")
        '
        'colSalesID
        '
        Me.colSalesID.Title = "SalesID"
        Me.colSalesID.VisibleIndex = 8
        Me.colSalesID.Initialize("SalesID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 5
        Me.colProfileID.Initialize("ProfileID")
        '
        'colWorkingWithProfileID
        '
        Me.colWorkingWithProfileID.Title = "WorkingWithProfileID"
        Me.colWorkingWithProfileID.Visible = False
        Me.colWorkingWithProfileID.VisibleIndex = 9
        Me.colWorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'colReferredByProfileID
        '
        Me.colReferredByProfileID.Title = "ReferredByProfileID"
        Me.colReferredByProfileID.Visible = False
        Me.colReferredByProfileID.VisibleIndex = 10
        Me.colReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 11
        Me.colItemNum.Initialize("ItemNum")
        '
        'colProbability
        '
        Me.colProbability.Title = "Probability"
        Me.colProbability.VisibleIndex = 3
        Me.colProbability.Width = 244
        Me.colProbability.Initialize("Probability")
        '
        'colEsitmatedClose
        '
        Me.colEsitmatedClose.FormatSpecifier = "d"
        Me.colEsitmatedClose.Title = "Estimated Close"
        Me.colEsitmatedClose.VisibleIndex = 0
        Me.colEsitmatedClose.Width = 115
        Me.colEsitmatedClose.Initialize("EsitmatedClose")
        '
        'colEstimatedAmount
        '
        Me.colEstimatedAmount.FormatSpecifier = "c"
        Me.colEstimatedAmount.Title = "Estimated Amount"
        Me.colEstimatedAmount.VisibleIndex = 12
        Me.colEstimatedAmount.Width = 202
        Me.colEstimatedAmount.Initialize("EstimatedAmount")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 13
        Me.colDescr.Width = 307
        Me.colDescr.Initialize("Descr")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 14
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colClosed
        '
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 15
        Me.colClosed.Initialize("Closed")
        '
        'colClosedDate
        '
        Me.colClosedDate.FormatSpecifier = "d"
        Me.colClosedDate.Title = "Closed Date"
        Me.colClosedDate.VisibleIndex = 16
        Me.colClosedDate.Initialize("ClosedDate")
        '
        'colExpired
        '
        Me.colExpired.Title = "Expired"
        Me.colExpired.VisibleIndex = 17
        Me.colExpired.Initialize("Expired")
        '
        'colExpireDate
        '
        Me.colExpireDate.FormatSpecifier = "d"
        Me.colExpireDate.Title = "Expire Date"
        Me.colExpireDate.VisibleIndex = 18
        Me.colExpireDate.Initialize("ExpireDate")
        '
        'colActualAmount
        '
        Me.colActualAmount.FormatSpecifier = "c"
        Me.colActualAmount.Title = "Actual Amount"
        Me.colActualAmount.VisibleIndex = 19
        Me.colActualAmount.Initialize("ActualAmount")
        '
        'colSource
        '
        Me.colSource.Title = "Source"
        Me.colSource.VisibleIndex = 20
        Me.colSource.Width = 204
        Me.colSource.Initialize("Source")
        '
        'colLost
        '
        Me.colLost.Title = "Lost"
        Me.colLost.VisibleIndex = 21
        Me.colLost.Initialize("Lost")
        '
        'colLostDate
        '
        Me.colLostDate.FormatSpecifier = "d"
        Me.colLostDate.Title = "Lost Date"
        Me.colLostDate.VisibleIndex = 22
        Me.colLostDate.Initialize("LostDate")
        '
        'colLostReason
        '
        Me.colLostReason.Title = "Lost Reason"
        Me.colLostReason.VisibleIndex = 23
        Me.colLostReason.Width = 248
        Me.colLostReason.Initialize("LostReason")
        '
        'colStarted
        '
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 24
        Me.colStarted.Initialize("Started")
        '
        'colDateStarted
        '
        Me.colDateStarted.FormatSpecifier = "d"
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 25
        Me.colDateStarted.Initialize("DateStarted")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 26
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 27
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colCreatedBy
        '
        Me.colCreatedBy.Title = "CreatedBy"
        Me.colCreatedBy.Visible = False
        Me.colCreatedBy.VisibleIndex = 28
        Me.colCreatedBy.Initialize("CreatedBy")
        '
        'colLastChangedBy
        '
        Me.colLastChangedBy.Title = "LastChangedBy"
        Me.colLastChangedBy.Visible = False
        Me.colLastChangedBy.VisibleIndex = 29
        Me.colLastChangedBy.Width = 134
        Me.colLastChangedBy.Initialize("LastChangedBy")
        '
        'colLastChangeDate
        '
        Me.colLastChangeDate.Title = "LastChangeDate"
        Me.colLastChangeDate.Visible = False
        Me.colLastChangeDate.VisibleIndex = 30
        Me.colLastChangeDate.Initialize("LastChangeDate")
        '
        'colInitialPayment
        '
        Me.colInitialPayment.FormatSpecifier = "c"
        Me.colInitialPayment.Title = "Initial Payment"
        Me.colInitialPayment.VisibleIndex = 31
        Me.colInitialPayment.Width = 151
        Me.colInitialPayment.Initialize("InitialPayment")
        '
        'colCustomers
        '
        Me.colCustomers.Title = "Customers"
        Me.colCustomers.VisibleIndex = 33
        Me.colCustomers.Initialize("Customers")
        '
        'colMember
        '
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 34
        Me.colMember.Initialize("Member")
        '
        'colEmployees
        '
        Me.colEmployees.Title = "Employees"
        Me.colEmployees.VisibleIndex = 35
        Me.colEmployees.Initialize("Employees")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkingWithProfileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReferredByProfileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToUserName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkingWithProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReferredByProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Probability)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EsitmatedClose)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EstimatedAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Closed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ClosedDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expired)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ExpireDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ActualAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Source)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Lost)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LostDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LostReason)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Started)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateStarted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreatedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LastChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LastChangeDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InitialPayment)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Customers)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Member)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Employees)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.Blue
        Me.celldataRowTemplate1Column1.Initialize("Column1")
        '
        'celldataRowTemplate1ProfileName
        '
        Me.celldataRowTemplate1ProfileName.Initialize("ProfileName")
        '
        'celldataRowTemplate1WorkingWithProfileName
        '
        Me.celldataRowTemplate1WorkingWithProfileName.Initialize("WorkingWithProfileName")
        '
        'celldataRowTemplate1ReferredByProfileName
        '
        Me.celldataRowTemplate1ReferredByProfileName.Initialize("ReferredByProfileName")
        '
        'celldataRowTemplate1RevenueItemName
        '
        Me.celldataRowTemplate1RevenueItemName.Initialize("RevenueItemName")
        '
        'celldataRowTemplate1AssignedToUserName
        '
        Me.celldataRowTemplate1AssignedToUserName.Initialize("AssignedToUserName")
        '
        'celldataRowTemplate1SalesID
        '
        Me.celldataRowTemplate1SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1WorkingWithProfileID
        '
        Me.celldataRowTemplate1WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'celldataRowTemplate1ReferredByProfileID
        '
        Me.celldataRowTemplate1ReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1Probability
        '
        Me.celldataRowTemplate1Probability.Initialize("Probability")
        '
        'celldataRowTemplate1EsitmatedClose
        '
        Me.celldataRowTemplate1EsitmatedClose.Initialize("EsitmatedClose")
        '
        'celldataRowTemplate1EstimatedAmount
        '
        Me.celldataRowTemplate1EstimatedAmount.Initialize("EstimatedAmount")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1Closed
        '
        Me.celldataRowTemplate1Closed.Initialize("Closed")
        '
        'celldataRowTemplate1ClosedDate
        '
        Me.celldataRowTemplate1ClosedDate.Initialize("ClosedDate")
        '
        'celldataRowTemplate1Expired
        '
        Me.celldataRowTemplate1Expired.Initialize("Expired")
        '
        'celldataRowTemplate1ExpireDate
        '
        Me.celldataRowTemplate1ExpireDate.Initialize("ExpireDate")
        '
        'celldataRowTemplate1ActualAmount
        '
        Me.celldataRowTemplate1ActualAmount.Initialize("ActualAmount")
        '
        'celldataRowTemplate1Source
        '
        Me.celldataRowTemplate1Source.Initialize("Source")
        '
        'celldataRowTemplate1Lost
        '
        Me.celldataRowTemplate1Lost.Initialize("Lost")
        '
        'celldataRowTemplate1LostDate
        '
        Me.celldataRowTemplate1LostDate.Initialize("LostDate")
        '
        'celldataRowTemplate1LostReason
        '
        Me.celldataRowTemplate1LostReason.Initialize("LostReason")
        '
        'celldataRowTemplate1Started
        '
        Me.celldataRowTemplate1Started.Initialize("Started")
        '
        'celldataRowTemplate1DateStarted
        '
        Me.celldataRowTemplate1DateStarted.Initialize("DateStarted")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1CreatedBy
        '
        Me.celldataRowTemplate1CreatedBy.Initialize("CreatedBy")
        '
        'celldataRowTemplate1LastChangedBy
        '
        Me.celldataRowTemplate1LastChangedBy.Initialize("LastChangedBy")
        '
        'celldataRowTemplate1LastChangeDate
        '
        Me.celldataRowTemplate1LastChangeDate.Initialize("LastChangeDate")
        '
        'celldataRowTemplate1InitialPayment
        '
        Me.celldataRowTemplate1InitialPayment.Initialize("InitialPayment")
        '
        'celldataRowTemplate1Customers
        '
        Me.celldataRowTemplate1Customers.Initialize("Customers")
        '
        'celldataRowTemplate1Member
        '
        Me.celldataRowTemplate1Member.Initialize("Member")
        '
        'celldataRowTemplate1Employees
        '
        Me.celldataRowTemplate1Employees.Initialize("Employees")
        '
        'DsSalesOpportunitiesAndProfiles1
        '
        Me.DsSalesOpportunitiesAndProfiles1.DataSetName = "dsSalesOpportunitiesAndProfiles"
        Me.DsSalesOpportunitiesAndProfiles1.EnforceConstraints = False
        Me.DsSalesOpportunitiesAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkingWithProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReferredByProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToUserName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkingWithProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReferredByProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Probability)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EsitmatedClose)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EstimatedAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Closed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ClosedDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expired)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ExpireDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ActualAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Source)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Lost)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LostDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LostReason)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Started)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateStarted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreatedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LastChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LastChangeDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InitialPayment)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Customers)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Member)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Employees)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("Column1")
        '
        'cellColumnManagerRow1ProfileName
        '
        Me.cellColumnManagerRow1ProfileName.Initialize("ProfileName")
        '
        'cellColumnManagerRow1WorkingWithProfileName
        '
        Me.cellColumnManagerRow1WorkingWithProfileName.Initialize("WorkingWithProfileName")
        '
        'cellColumnManagerRow1ReferredByProfileName
        '
        Me.cellColumnManagerRow1ReferredByProfileName.Initialize("ReferredByProfileName")
        '
        'cellColumnManagerRow1RevenueItemName
        '
        Me.cellColumnManagerRow1RevenueItemName.Initialize("RevenueItemName")
        '
        'cellColumnManagerRow1AssignedToUserName
        '
        Me.cellColumnManagerRow1AssignedToUserName.Initialize("AssignedToUserName")
        '
        'cellColumnManagerRow1SalesID
        '
        Me.cellColumnManagerRow1SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1WorkingWithProfileID
        '
        Me.cellColumnManagerRow1WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'cellColumnManagerRow1ReferredByProfileID
        '
        Me.cellColumnManagerRow1ReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1Probability
        '
        Me.cellColumnManagerRow1Probability.Initialize("Probability")
        '
        'cellColumnManagerRow1EsitmatedClose
        '
        Me.cellColumnManagerRow1EsitmatedClose.Initialize("EsitmatedClose")
        '
        'cellColumnManagerRow1EstimatedAmount
        '
        Me.cellColumnManagerRow1EstimatedAmount.Initialize("EstimatedAmount")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1Closed
        '
        Me.cellColumnManagerRow1Closed.Initialize("Closed")
        '
        'cellColumnManagerRow1ClosedDate
        '
        Me.cellColumnManagerRow1ClosedDate.Initialize("ClosedDate")
        '
        'cellColumnManagerRow1Expired
        '
        Me.cellColumnManagerRow1Expired.Initialize("Expired")
        '
        'cellColumnManagerRow1ExpireDate
        '
        Me.cellColumnManagerRow1ExpireDate.Initialize("ExpireDate")
        '
        'cellColumnManagerRow1ActualAmount
        '
        Me.cellColumnManagerRow1ActualAmount.Initialize("ActualAmount")
        '
        'cellColumnManagerRow1Source
        '
        Me.cellColumnManagerRow1Source.Initialize("Source")
        '
        'cellColumnManagerRow1Lost
        '
        Me.cellColumnManagerRow1Lost.Initialize("Lost")
        '
        'cellColumnManagerRow1LostDate
        '
        Me.cellColumnManagerRow1LostDate.Initialize("LostDate")
        '
        'cellColumnManagerRow1LostReason
        '
        Me.cellColumnManagerRow1LostReason.Initialize("LostReason")
        '
        'cellColumnManagerRow1Started
        '
        Me.cellColumnManagerRow1Started.Initialize("Started")
        '
        'cellColumnManagerRow1DateStarted
        '
        Me.cellColumnManagerRow1DateStarted.Initialize("DateStarted")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1CreatedBy
        '
        Me.cellColumnManagerRow1CreatedBy.Initialize("CreatedBy")
        '
        'cellColumnManagerRow1LastChangedBy
        '
        Me.cellColumnManagerRow1LastChangedBy.Initialize("LastChangedBy")
        '
        'cellColumnManagerRow1LastChangeDate
        '
        Me.cellColumnManagerRow1LastChangeDate.Initialize("LastChangeDate")
        '
        'cellColumnManagerRow1InitialPayment
        '
        Me.cellColumnManagerRow1InitialPayment.Initialize("InitialPayment")
        '
        'cellColumnManagerRow1Customers
        '
        Me.cellColumnManagerRow1Customers.Initialize("Customers")
        '
        'cellColumnManagerRow1Member
        '
        Me.cellColumnManagerRow1Member.Initialize("Member")
        '
        'cellColumnManagerRow1Employees
        '
        Me.cellColumnManagerRow1Employees.Initialize("Employees")
        '
        'frmSalesOpportunityBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgSales)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmSalesOpportunityBrowser"
        Me.Text = "Select Sales Opportunities"
        CType(Me.DsSalesOpportunityUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSaleOpportunityRevenueItems1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSalesOpportunitiesAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgSales As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daSales As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents celldataRowTemplate1ProfileName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1WorkingWithProfileName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReferredByProfileName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RevenueItemName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedToUserName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SalesID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1WorkingWithProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReferredByProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Probability As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EsitmatedClose As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EstimatedAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Closed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ClosedDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Expired As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ExpireDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ActualAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Source As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Lost As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LostDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LostReason As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Started As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateStarted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CreatedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LastChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LastChangeDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InitialPayment As Xceed.Grid.DataCell
    Friend WithEvents DsSalesOpportunitiesAndProfiles1 As Belbenix.dsSalesOpportunitiesAndProfiles
    Friend WithEvents cellColumnManagerRow1ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1WorkingWithProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReferredByProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RevenueItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedToUserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1WorkingWithProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReferredByProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Probability As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EsitmatedClose As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EstimatedAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Closed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ClosedDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Expired As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ExpireDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ActualAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Source As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Lost As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LostDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LostReason As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Started As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateStarted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CreatedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LastChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LastChangeDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InitialPayment As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ddProbability As System.Windows.Forms.ComboBox
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DsSalesOpportunityUsers1 As dsSalesOpportunityUsers
    Friend WithEvents DsSaleOpportunityRevenueItems1 As dsSaleOpportunityRevenueItems
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dteEstimatedClose As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents chkLost As System.Windows.Forms.CheckBox
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents celldataRowTemplate1Customers As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Member As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Customers As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Member As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumn1 As Xceed.Grid.DataCell
    Friend WithEvents colProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWorkingWithProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferredByProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRevenueItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToUserName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWorkingWithProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferredByProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProbability As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEsitmatedClose As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEstimatedAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosedDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpired As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpireDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActualAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSource As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLost As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLostDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLostReason As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreatedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLastChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLastChangeDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInitialPayment As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCustomers As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMember As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmployees As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Employees As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Employees As Xceed.Grid.ColumnManagerCell
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
End Class
