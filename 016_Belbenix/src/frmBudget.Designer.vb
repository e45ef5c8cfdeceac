Partial Class frmBudget
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBudget))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMonthSearch = New System.Windows.Forms.Label()
        Me.ddMonthSearch = New System.Windows.Forms.ComboBox()
        Me.txtProfileNameSearch = New System.Windows.Forms.TextBox()
        Me.lblActualSearch = New System.Windows.Forms.Label()
        Me.lblTargetSearch = New System.Windows.Forms.Label()
        Me.lblQuotaSearch = New System.Windows.Forms.Label()
        Me.txtActualSearch = New System.Windows.Forms.TextBox()
        Me.txtTargetSearch = New System.Windows.Forms.TextBox()
        Me.txtQuotaSearch = New System.Windows.Forms.TextBox()
        Me.ddRevenueItemSearch = New System.Windows.Forms.ComboBox()
        Me.DsBudgetRevenueItems1 = New Belbenix.dsBudgetRevenueItems()
        Me.lblRevenueItemSearch = New System.Windows.Forms.Label()
        Me.lblAssignedToSearch = New System.Windows.Forms.Label()
        Me.ddUserSearch = New System.Windows.Forms.ComboBox()
        Me.DsBudgetUsers1 = New Belbenix.dsBudgetUsers()
        Me.txtProfileIDSearch = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUpSearch = New System.Windows.Forms.Button()
        Me.lblProfileIDSearch = New System.Windows.Forms.Label()
        Me.lblBudgetTypeSearch = New System.Windows.Forms.Label()
        Me.ddBudgetTypeSearch = New System.Windows.Forms.ComboBox()
        Me.DsBudgetTypes1 = New Belbenix.dsBudgetTypes()
        Me.lblBudgetItem = New System.Windows.Forms.Label()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.txtBudgetID = New System.Windows.Forms.TextBox()
        Me.DsBudgets1 = New Belbenix.dsBudgets()
        Me.lblEditBudget = New System.Windows.Forms.Label()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.lblRevenueItem = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.ddMonth = New System.Windows.Forms.ComboBox()
        Me.lblActual = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblQuota = New System.Windows.Forms.Label()
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.txtQuota = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsBudgetUsers2 = New Belbenix.dsBudgetUsers()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblBudgetType = New System.Windows.Forms.Label()
        Me.ddBudgetType = New System.Windows.Forms.ComboBox()
        Me.DsBudgetTypes2 = New Belbenix.dsBudgetTypes()
        Me.lblBudgetID = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.DsBudgetRevenueItems2 = New Belbenix.dsBudgetRevenueItems()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtProfileNameNew = New System.Windows.Forms.TextBox()
        Me.lblCreateBudget = New System.Windows.Forms.Label()
        Me.cmdSaveNew = New System.Windows.Forms.Button()
        Me.ddRevenueItemNew = New System.Windows.Forms.ComboBox()
        Me.DsBudgetRevenueItems3 = New Belbenix.dsBudgetRevenueItems()
        Me.lblRevenueItemNew = New System.Windows.Forms.Label()
        Me.lblYearNew = New System.Windows.Forms.Label()
        Me.txtYearNew = New System.Windows.Forms.TextBox()
        Me.lblMonthNew = New System.Windows.Forms.Label()
        Me.ddMonthNew = New System.Windows.Forms.ComboBox()
        Me.lblActualNew = New System.Windows.Forms.Label()
        Me.lblTargetNew = New System.Windows.Forms.Label()
        Me.lblQuotaNew = New System.Windows.Forms.Label()
        Me.txtActualNew = New System.Windows.Forms.TextBox()
        Me.txtTargetNew = New System.Windows.Forms.TextBox()
        Me.txtQuotaNew = New System.Windows.Forms.TextBox()
        Me.lblUserNew = New System.Windows.Forms.Label()
        Me.ddUserNew = New System.Windows.Forms.ComboBox()
        Me.DsBudgetUsers3 = New Belbenix.dsBudgetUsers()
        Me.txtProfileIDNew = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUpNew = New System.Windows.Forms.Button()
        Me.lblProfileIDNew = New System.Windows.Forms.Label()
        Me.lblDescriptionNew = New System.Windows.Forms.Label()
        Me.txtDescriptionNew = New System.Windows.Forms.TextBox()
        Me.lblBudgetTypeNew = New System.Windows.Forms.Label()
        Me.ddBudgetTypeNew = New System.Windows.Forms.ComboBox()
        Me.DsBudgetTypes3 = New Belbenix.dsBudgetTypes()
        Me.lblBudget = New System.Windows.Forms.Label()
        Me.lblSearchResults = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daBudgetType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daBudget = New System.Data.SqlClient.SqlDataAdapter()
        Me.cellColumnManagerRow1BudgetID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BudgetID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BudgetTypeID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BudgetTypeID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UserNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UserName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UserName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ItemNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ItemName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Month1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Month1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Year1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Year1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Quota1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Quota1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Target1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Target1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Actual1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Actual1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BudgetTypeName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BudgetTypeName1 = New Xceed.Grid.DataCell()
        Me.dgBudget = New Xceed.Grid.GridControl()
        Me.colBudgetID = New Xceed.Grid.DataBoundColumn()
        Me.colBudgetTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colMonth = New Xceed.Grid.DataBoundColumn()
        Me.colYear = New Xceed.Grid.DataBoundColumn()
        Me.colQuota = New Xceed.Grid.DataBoundColumn()
        Me.colTarget = New Xceed.Grid.DataBoundColumn()
        Me.colActual = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colBudgetTypeName = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1BudgetID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BudgetTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Month = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Year = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Quota = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Target = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Actual = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BudgetTypeName = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1BudgetID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BudgetTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Month = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Year = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Quota = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Target = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Actual = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BudgetTypeName = New Xceed.Grid.ColumnManagerCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsBudgetRevenueItems1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DsBudgets1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetUsers2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetTypes2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetRevenueItems2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DsBudgetRevenueItems3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetUsers3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBudgetTypes3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 30)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(719, 254)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.lblBudgetItem)
        Me.TabPage1.Controls.Add(Me.cmdPreview)
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Size = New System.Drawing.Size(711, 227)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Search"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMonthSearch)
        Me.GroupBox1.Controls.Add(Me.ddMonthSearch)
        Me.GroupBox1.Controls.Add(Me.txtProfileNameSearch)
        Me.GroupBox1.Controls.Add(Me.lblActualSearch)
        Me.GroupBox1.Controls.Add(Me.lblTargetSearch)
        Me.GroupBox1.Controls.Add(Me.lblQuotaSearch)
        Me.GroupBox1.Controls.Add(Me.txtActualSearch)
        Me.GroupBox1.Controls.Add(Me.txtTargetSearch)
        Me.GroupBox1.Controls.Add(Me.txtQuotaSearch)
        Me.GroupBox1.Controls.Add(Me.ddRevenueItemSearch)
        Me.GroupBox1.Controls.Add(Me.lblRevenueItemSearch)
        Me.GroupBox1.Controls.Add(Me.lblAssignedToSearch)
        Me.GroupBox1.Controls.Add(Me.ddUserSearch)
        Me.GroupBox1.Controls.Add(Me.txtProfileIDSearch)
        Me.GroupBox1.Controls.Add(Me.cmdProfileLookUpSearch)
        Me.GroupBox1.Controls.Add(Me.lblProfileIDSearch)
        Me.GroupBox1.Controls.Add(Me.lblBudgetTypeSearch)
        Me.GroupBox1.Controls.Add(Me.ddBudgetTypeSearch)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 29)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(688, 156)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Budget Search Criteria"
        '
        'lblMonthSearch
        '
        Me.lblMonthSearch.AutoSize = True
        Me.lblMonthSearch.Location = New System.Drawing.Point(522, 120)
        Me.lblMonthSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMonthSearch.Name = "lblMonthSearch"
        Me.lblMonthSearch.Size = New System.Drawing.Size(46, 14)
        Me.lblMonthSearch.TabIndex = 145
        Me.lblMonthSearch.Text = "Month"
        '
        'ddMonthSearch
        '
        Me.ddMonthSearch.Location = New System.Drawing.Point(576, 117)
        Me.ddMonthSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddMonthSearch.Name = "ddMonthSearch"
        Me.ddMonthSearch.Size = New System.Drawing.Size(99, 22)
        Me.ddMonthSearch.TabIndex = 144
        '
        'txtProfileNameSearch
        '
        Me.txtProfileNameSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileNameSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfileNameSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileNameSearch.Location = New System.Drawing.Point(250, 123)
        Me.txtProfileNameSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileNameSearch.Name = "txtProfileNameSearch"
        Me.txtProfileNameSearch.ReadOnly = True
        Me.txtProfileNameSearch.Size = New System.Drawing.Size(203, 15)
        Me.txtProfileNameSearch.TabIndex = 143
        '
        'lblActualSearch
        '
        Me.lblActualSearch.AutoSize = True
        Me.lblActualSearch.Location = New System.Drawing.Point(491, 89)
        Me.lblActualSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActualSearch.Name = "lblActualSearch"
        Me.lblActualSearch.Size = New System.Drawing.Size(77, 14)
        Me.lblActualSearch.TabIndex = 142
        Me.lblActualSearch.Text = "Actual Amt."
        '
        'lblTargetSearch
        '
        Me.lblTargetSearch.AutoSize = True
        Me.lblTargetSearch.Location = New System.Drawing.Point(488, 29)
        Me.lblTargetSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTargetSearch.Name = "lblTargetSearch"
        Me.lblTargetSearch.Size = New System.Drawing.Size(80, 14)
        Me.lblTargetSearch.TabIndex = 141
        Me.lblTargetSearch.Text = "Target Amt."
        '
        'lblQuotaSearch
        '
        Me.lblQuotaSearch.AutoSize = True
        Me.lblQuotaSearch.Location = New System.Drawing.Point(490, 59)
        Me.lblQuotaSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblQuotaSearch.Name = "lblQuotaSearch"
        Me.lblQuotaSearch.Size = New System.Drawing.Size(78, 14)
        Me.lblQuotaSearch.TabIndex = 140
        Me.lblQuotaSearch.Text = "Quota Amt."
        '
        'txtActualSearch
        '
        Me.txtActualSearch.Location = New System.Drawing.Point(576, 86)
        Me.txtActualSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtActualSearch.Name = "txtActualSearch"
        Me.txtActualSearch.Size = New System.Drawing.Size(99, 22)
        Me.txtActualSearch.TabIndex = 139
        '
        'txtTargetSearch
        '
        Me.txtTargetSearch.Location = New System.Drawing.Point(576, 26)
        Me.txtTargetSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTargetSearch.Name = "txtTargetSearch"
        Me.txtTargetSearch.Size = New System.Drawing.Size(99, 22)
        Me.txtTargetSearch.TabIndex = 138
        '
        'txtQuotaSearch
        '
        Me.txtQuotaSearch.Location = New System.Drawing.Point(576, 56)
        Me.txtQuotaSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQuotaSearch.Name = "txtQuotaSearch"
        Me.txtQuotaSearch.Size = New System.Drawing.Size(99, 22)
        Me.txtQuotaSearch.TabIndex = 137
        '
        'ddRevenueItemSearch
        '
        Me.ddRevenueItemSearch.DataSource = Me.DsBudgetRevenueItems1
        Me.ddRevenueItemSearch.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItemSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItemSearch.FormattingEnabled = True
        Me.ddRevenueItemSearch.Location = New System.Drawing.Point(111, 86)
        Me.ddRevenueItemSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddRevenueItemSearch.Name = "ddRevenueItemSearch"
        Me.ddRevenueItemSearch.Size = New System.Drawing.Size(342, 22)
        Me.ddRevenueItemSearch.TabIndex = 135
        Me.ddRevenueItemSearch.ValueMember = "RevenueItems.ItemNum"
        '
        'DsBudgetRevenueItems1
        '
        Me.DsBudgetRevenueItems1.DataSetName = "dsBudgetRevenueItems"
        Me.DsBudgetRevenueItems1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblRevenueItemSearch
        '
        Me.lblRevenueItemSearch.AutoSize = True
        Me.lblRevenueItemSearch.Location = New System.Drawing.Point(8, 93)
        Me.lblRevenueItemSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRevenueItemSearch.Name = "lblRevenueItemSearch"
        Me.lblRevenueItemSearch.Size = New System.Drawing.Size(95, 14)
        Me.lblRevenueItemSearch.TabIndex = 136
        Me.lblRevenueItemSearch.Text = "Revenue Item"
        '
        'lblAssignedToSearch
        '
        Me.lblAssignedToSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedToSearch.Location = New System.Drawing.Point(8, 62)
        Me.lblAssignedToSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssignedToSearch.Name = "lblAssignedToSearch"
        Me.lblAssignedToSearch.Size = New System.Drawing.Size(91, 17)
        Me.lblAssignedToSearch.TabIndex = 130
        Me.lblAssignedToSearch.Text = "Assigned To"
        '
        'ddUserSearch
        '
        Me.ddUserSearch.DataSource = Me.DsBudgetUsers1
        Me.ddUserSearch.DisplayMember = "Users.UserName"
        Me.ddUserSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUserSearch.FormattingEnabled = True
        Me.ddUserSearch.ItemHeight = 14
        Me.ddUserSearch.Location = New System.Drawing.Point(111, 58)
        Me.ddUserSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddUserSearch.Name = "ddUserSearch"
        Me.ddUserSearch.Size = New System.Drawing.Size(342, 22)
        Me.ddUserSearch.TabIndex = 129
        Me.ddUserSearch.ValueMember = "Users.UserNum"
        '
        'DsBudgetUsers1
        '
        Me.DsBudgetUsers1.DataSetName = "dsBudgetUsers"
        Me.DsBudgetUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtProfileIDSearch
        '
        Me.txtProfileIDSearch.Location = New System.Drawing.Point(111, 118)
        Me.txtProfileIDSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileIDSearch.Name = "txtProfileIDSearch"
        Me.txtProfileIDSearch.ReadOnly = True
        Me.txtProfileIDSearch.Size = New System.Drawing.Size(80, 22)
        Me.txtProfileIDSearch.TabIndex = 126
        Me.txtProfileIDSearch.Text = "0"
        '
        'cmdProfileLookUpSearch
        '
        Me.cmdProfileLookUpSearch.Location = New System.Drawing.Point(199, 116)
        Me.cmdProfileLookUpSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdProfileLookUpSearch.Name = "cmdProfileLookUpSearch"
        Me.cmdProfileLookUpSearch.Size = New System.Drawing.Size(43, 25)
        Me.cmdProfileLookUpSearch.TabIndex = 125
        Me.cmdProfileLookUpSearch.Text = "..."
        '
        'lblProfileIDSearch
        '
        Me.lblProfileIDSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileIDSearch.Location = New System.Drawing.Point(8, 123)
        Me.lblProfileIDSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProfileIDSearch.Name = "lblProfileIDSearch"
        Me.lblProfileIDSearch.Size = New System.Drawing.Size(85, 17)
        Me.lblProfileIDSearch.TabIndex = 128
        Me.lblProfileIDSearch.Text = "Profile ID"
        '
        'lblBudgetTypeSearch
        '
        Me.lblBudgetTypeSearch.AutoSize = True
        Me.lblBudgetTypeSearch.Location = New System.Drawing.Point(8, 29)
        Me.lblBudgetTypeSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudgetTypeSearch.Name = "lblBudgetTypeSearch"
        Me.lblBudgetTypeSearch.Size = New System.Drawing.Size(86, 14)
        Me.lblBudgetTypeSearch.TabIndex = 124
        Me.lblBudgetTypeSearch.Text = "Budget Type"
        '
        'ddBudgetTypeSearch
        '
        Me.ddBudgetTypeSearch.DataSource = Me.DsBudgetTypes1
        Me.ddBudgetTypeSearch.DisplayMember = "BudgetType.BudgetType"
        Me.ddBudgetTypeSearch.FormattingEnabled = True
        Me.ddBudgetTypeSearch.Location = New System.Drawing.Point(111, 30)
        Me.ddBudgetTypeSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddBudgetTypeSearch.Name = "ddBudgetTypeSearch"
        Me.ddBudgetTypeSearch.Size = New System.Drawing.Size(342, 22)
        Me.ddBudgetTypeSearch.TabIndex = 123
        Me.ddBudgetTypeSearch.ValueMember = "BudgetType.BudgetTypeID"
        '
        'DsBudgetTypes1
        '
        Me.DsBudgetTypes1.DataSetName = "dsBudgetTypes"
        Me.DsBudgetTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblBudgetItem
        '
        Me.lblBudgetItem.AutoSize = True
        Me.lblBudgetItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBudgetItem.Location = New System.Drawing.Point(3, 11)
        Me.lblBudgetItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudgetItem.Name = "lblBudgetItem"
        Me.lblBudgetItem.Size = New System.Drawing.Size(151, 14)
        Me.lblBudgetItem.TabIndex = 12
        Me.lblBudgetItem.Text = "Find A Budget Where:"
        '
        'cmdPreview
        '
        Me.cmdPreview.CausesValidation = False
        Me.cmdPreview.Location = New System.Drawing.Point(8, 192)
        Me.cmdPreview.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(125, 26)
        Me.cmdPreview.TabIndex = 3
        Me.cmdPreview.Text = "Preview"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.txtProfileName)
        Me.TabPage2.Controls.Add(Me.txtBudgetID)
        Me.TabPage2.Controls.Add(Me.lblEditBudget)
        Me.TabPage2.Controls.Add(Me.cmdUpdate)
        Me.TabPage2.Controls.Add(Me.lblRevenueItem)
        Me.TabPage2.Controls.Add(Me.lblYear)
        Me.TabPage2.Controls.Add(Me.txtYear)
        Me.TabPage2.Controls.Add(Me.lblMonth)
        Me.TabPage2.Controls.Add(Me.ddMonth)
        Me.TabPage2.Controls.Add(Me.lblActual)
        Me.TabPage2.Controls.Add(Me.lblTarget)
        Me.TabPage2.Controls.Add(Me.lblQuota)
        Me.TabPage2.Controls.Add(Me.txtActual)
        Me.TabPage2.Controls.Add(Me.txtTarget)
        Me.TabPage2.Controls.Add(Me.txtQuota)
        Me.TabPage2.Controls.Add(Me.lblUser)
        Me.TabPage2.Controls.Add(Me.ddUser)
        Me.TabPage2.Controls.Add(Me.txtProfileID)
        Me.TabPage2.Controls.Add(Me.cmdProfileLookUp)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.lblDescription)
        Me.TabPage2.Controls.Add(Me.txtDescription)
        Me.TabPage2.Controls.Add(Me.lblBudgetType)
        Me.TabPage2.Controls.Add(Me.ddBudgetType)
        Me.TabPage2.Controls.Add(Me.lblBudgetID)
        Me.TabPage2.Controls.Add(Me.ddRevenueItem)
        Me.TabPage2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Size = New System.Drawing.Size(711, 227)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Edit"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileName.Location = New System.Drawing.Point(147, 96)
        Me.txtProfileName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(555, 15)
        Me.txtProfileName.TabIndex = 144
        '
        'txtBudgetID
        '
        Me.txtBudgetID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBudgetID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.BudgetID", True))
        Me.txtBudgetID.Location = New System.Drawing.Point(592, 5)
        Me.txtBudgetID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBudgetID.Name = "txtBudgetID"
        Me.txtBudgetID.Size = New System.Drawing.Size(110, 15)
        Me.txtBudgetID.TabIndex = 137
        '
        'DsBudgets1
        '
        Me.DsBudgets1.DataSetName = "dsBudgets"
        Me.DsBudgets1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblEditBudget
        '
        Me.lblEditBudget.AutoSize = True
        Me.lblEditBudget.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditBudget.Location = New System.Drawing.Point(4, 3)
        Me.lblEditBudget.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEditBudget.Name = "lblEditBudget"
        Me.lblEditBudget.Size = New System.Drawing.Size(106, 16)
        Me.lblEditBudget.TabIndex = 136
        Me.lblEditBudget.Text = "Edit A Budget"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(622, 193)
        Me.cmdUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 25)
        Me.cmdUpdate.TabIndex = 135
        Me.cmdUpdate.Text = "Save"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'lblRevenueItem
        '
        Me.lblRevenueItem.AutoSize = True
        Me.lblRevenueItem.Location = New System.Drawing.Point(212, 121)
        Me.lblRevenueItem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRevenueItem.Name = "lblRevenueItem"
        Me.lblRevenueItem.Size = New System.Drawing.Size(95, 14)
        Me.lblRevenueItem.TabIndex = 134
        Me.lblRevenueItem.Text = "Revenue Item"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(619, 29)
        Me.lblYear.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(35, 14)
        Me.lblYear.TabIndex = 132
        Me.lblYear.Text = "Year"
        '
        'txtYear
        '
        Me.txtYear.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.Year", True))
        Me.txtYear.Location = New System.Drawing.Point(622, 46)
        Me.txtYear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(80, 22)
        Me.txtYear.TabIndex = 131
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(512, 29)
        Me.lblMonth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(46, 14)
        Me.lblMonth.TabIndex = 130
        Me.lblMonth.Text = "Month"
        '
        'ddMonth
        '
        Me.ddMonth.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsBudgets1, "Budget.Month", True))
        Me.ddMonth.FormattingEnabled = True
        Me.ddMonth.Location = New System.Drawing.Point(515, 47)
        Me.ddMonth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddMonth.Name = "ddMonth"
        Me.ddMonth.Size = New System.Drawing.Size(99, 22)
        Me.ddMonth.TabIndex = 129
        '
        'lblActual
        '
        Me.lblActual.AutoSize = True
        Me.lblActual.Location = New System.Drawing.Point(213, 30)
        Me.lblActual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Size = New System.Drawing.Size(77, 14)
        Me.lblActual.TabIndex = 128
        Me.lblActual.Text = "Actual Amt."
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(388, 29)
        Me.lblTarget.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(80, 14)
        Me.lblTarget.TabIndex = 127
        Me.lblTarget.Text = "Target Amt."
        '
        'lblQuota
        '
        Me.lblQuota.AutoSize = True
        Me.lblQuota.Location = New System.Drawing.Point(300, 29)
        Me.lblQuota.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblQuota.Name = "lblQuota"
        Me.lblQuota.Size = New System.Drawing.Size(78, 14)
        Me.lblQuota.TabIndex = 126
        Me.lblQuota.Text = "Quota Amt."
        '
        'txtActual
        '
        Me.txtActual.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.Actual", True))
        Me.txtActual.Location = New System.Drawing.Point(216, 47)
        Me.txtActual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtActual.Name = "txtActual"
        Me.txtActual.Size = New System.Drawing.Size(80, 22)
        Me.txtActual.TabIndex = 125
        Me.txtActual.Text = "0"
        '
        'txtTarget
        '
        Me.txtTarget.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.Target", True))
        Me.txtTarget.Location = New System.Drawing.Point(392, 47)
        Me.txtTarget.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(80, 22)
        Me.txtTarget.TabIndex = 124
        Me.txtTarget.Text = "0"
        '
        'txtQuota
        '
        Me.txtQuota.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.Quota", True))
        Me.txtQuota.Location = New System.Drawing.Point(304, 47)
        Me.txtQuota.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQuota.Name = "txtQuota"
        Me.txtQuota.Size = New System.Drawing.Size(80, 22)
        Me.txtQuota.TabIndex = 123
        Me.txtQuota.Text = "0"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(4, 121)
        Me.lblUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(160, 17)
        Me.lblUser.TabIndex = 122
        Me.lblUser.Text = "Assigned To"
        '
        'ddUser
        '
        Me.ddUser.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsBudgets1, "Budget.UserNum", True))
        Me.ddUser.DataSource = Me.DsBudgetUsers2
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUser.FormattingEnabled = True
        Me.ddUser.ItemHeight = 14
        Me.ddUser.Location = New System.Drawing.Point(8, 138)
        Me.ddUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(156, 22)
        Me.ddUser.TabIndex = 121
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsBudgetUsers2
        '
        Me.DsBudgetUsers2.DataSetName = "dsBudgetUsers"
        Me.DsBudgetUsers2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtProfileID
        '
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.ProfileID", True))
        Me.txtProfileID.Location = New System.Drawing.Point(8, 93)
        Me.txtProfileID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(80, 22)
        Me.txtProfileID.TabIndex = 118
        Me.txtProfileID.Text = "0"
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(96, 93)
        Me.cmdProfileLookUp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(43, 25)
        Me.cmdProfileLookUp.TabIndex = 117
        Me.cmdProfileLookUp.Text = "..."
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 74)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 17)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "Profile ID"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(4, 165)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(77, 14)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsBudgets1, "Budget.Descr", True))
        Me.txtDescription.Location = New System.Drawing.Point(8, 183)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(606, 35)
        Me.txtDescription.TabIndex = 3
        '
        'lblBudgetType
        '
        Me.lblBudgetType.AutoSize = True
        Me.lblBudgetType.Location = New System.Drawing.Point(4, 29)
        Me.lblBudgetType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudgetType.Name = "lblBudgetType"
        Me.lblBudgetType.Size = New System.Drawing.Size(86, 14)
        Me.lblBudgetType.TabIndex = 2
        Me.lblBudgetType.Text = "Budget Type"
        '
        'ddBudgetType
        '
        Me.ddBudgetType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsBudgets1, "Budget.BudgetTypeID", True))
        Me.ddBudgetType.DataSource = Me.DsBudgetTypes2
        Me.ddBudgetType.DisplayMember = "BudgetType.BudgetType"
        Me.ddBudgetType.FormattingEnabled = True
        Me.ddBudgetType.Location = New System.Drawing.Point(8, 47)
        Me.ddBudgetType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddBudgetType.Name = "ddBudgetType"
        Me.ddBudgetType.Size = New System.Drawing.Size(156, 22)
        Me.ddBudgetType.TabIndex = 1
        Me.ddBudgetType.ValueMember = "BudgetType.BudgetTypeID"
        '
        'DsBudgetTypes2
        '
        Me.DsBudgetTypes2.DataSetName = "dsBudgetTypes"
        Me.DsBudgetTypes2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblBudgetID
        '
        Me.lblBudgetID.AutoSize = True
        Me.lblBudgetID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBudgetID.Location = New System.Drawing.Point(498, 5)
        Me.lblBudgetID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudgetID.Name = "lblBudgetID"
        Me.lblBudgetID.Size = New System.Drawing.Size(86, 14)
        Me.lblBudgetID.TabIndex = 0
        Me.lblBudgetID.Text = "Budget ID:  "
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsBudgets1, "Budget.ItemNum", True))
        Me.ddRevenueItem.DataSource = Me.DsBudgetRevenueItems2
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(215, 138)
        Me.ddRevenueItem.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(487, 22)
        Me.ddRevenueItem.TabIndex = 133
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsBudgetRevenueItems2
        '
        Me.DsBudgetRevenueItems2.DataSetName = "dsBudgetRevenueItems"
        Me.DsBudgetRevenueItems2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.txtProfileNameNew)
        Me.TabPage3.Controls.Add(Me.lblCreateBudget)
        Me.TabPage3.Controls.Add(Me.cmdSaveNew)
        Me.TabPage3.Controls.Add(Me.ddRevenueItemNew)
        Me.TabPage3.Controls.Add(Me.lblRevenueItemNew)
        Me.TabPage3.Controls.Add(Me.lblYearNew)
        Me.TabPage3.Controls.Add(Me.txtYearNew)
        Me.TabPage3.Controls.Add(Me.lblMonthNew)
        Me.TabPage3.Controls.Add(Me.ddMonthNew)
        Me.TabPage3.Controls.Add(Me.lblActualNew)
        Me.TabPage3.Controls.Add(Me.lblTargetNew)
        Me.TabPage3.Controls.Add(Me.lblQuotaNew)
        Me.TabPage3.Controls.Add(Me.txtActualNew)
        Me.TabPage3.Controls.Add(Me.txtTargetNew)
        Me.TabPage3.Controls.Add(Me.txtQuotaNew)
        Me.TabPage3.Controls.Add(Me.lblUserNew)
        Me.TabPage3.Controls.Add(Me.ddUserNew)
        Me.TabPage3.Controls.Add(Me.txtProfileIDNew)
        Me.TabPage3.Controls.Add(Me.cmdProfileLookUpNew)
        Me.TabPage3.Controls.Add(Me.lblProfileIDNew)
        Me.TabPage3.Controls.Add(Me.lblDescriptionNew)
        Me.TabPage3.Controls.Add(Me.txtDescriptionNew)
        Me.TabPage3.Controls.Add(Me.lblBudgetTypeNew)
        Me.TabPage3.Controls.Add(Me.ddBudgetTypeNew)
        Me.TabPage3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage3.Size = New System.Drawing.Size(711, 227)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "New"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtProfileNameNew
        '
        Me.txtProfileNameNew.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileNameNew.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfileNameNew.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileNameNew.Location = New System.Drawing.Point(147, 97)
        Me.txtProfileNameNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileNameNew.Name = "txtProfileNameNew"
        Me.txtProfileNameNew.ReadOnly = True
        Me.txtProfileNameNew.Size = New System.Drawing.Size(555, 15)
        Me.txtProfileNameNew.TabIndex = 160
        '
        'lblCreateBudget
        '
        Me.lblCreateBudget.AutoSize = True
        Me.lblCreateBudget.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateBudget.Location = New System.Drawing.Point(4, 3)
        Me.lblCreateBudget.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCreateBudget.Name = "lblCreateBudget"
        Me.lblCreateBudget.Size = New System.Drawing.Size(162, 16)
        Me.lblCreateBudget.TabIndex = 159
        Me.lblCreateBudget.Text = "Create A New Budget"
        '
        'cmdSaveNew
        '
        Me.cmdSaveNew.Location = New System.Drawing.Point(621, 193)
        Me.cmdSaveNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdSaveNew.Name = "cmdSaveNew"
        Me.cmdSaveNew.Size = New System.Drawing.Size(81, 25)
        Me.cmdSaveNew.TabIndex = 158
        Me.cmdSaveNew.Text = "Save"
        Me.cmdSaveNew.UseVisualStyleBackColor = True
        '
        'ddRevenueItemNew
        '
        Me.ddRevenueItemNew.DataSource = Me.DsBudgetRevenueItems3
        Me.ddRevenueItemNew.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItemNew.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItemNew.FormattingEnabled = True
        Me.ddRevenueItemNew.Location = New System.Drawing.Point(215, 139)
        Me.ddRevenueItemNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddRevenueItemNew.Name = "ddRevenueItemNew"
        Me.ddRevenueItemNew.Size = New System.Drawing.Size(487, 22)
        Me.ddRevenueItemNew.TabIndex = 156
        Me.ddRevenueItemNew.ValueMember = "RevenueItems.ItemNum"
        '
        'DsBudgetRevenueItems3
        '
        Me.DsBudgetRevenueItems3.DataSetName = "dsBudgetRevenueItems"
        Me.DsBudgetRevenueItems3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblRevenueItemNew
        '
        Me.lblRevenueItemNew.AutoSize = True
        Me.lblRevenueItemNew.Location = New System.Drawing.Point(211, 121)
        Me.lblRevenueItemNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRevenueItemNew.Name = "lblRevenueItemNew"
        Me.lblRevenueItemNew.Size = New System.Drawing.Size(95, 14)
        Me.lblRevenueItemNew.TabIndex = 157
        Me.lblRevenueItemNew.Text = "Revenue Item"
        '
        'lblYearNew
        '
        Me.lblYearNew.AutoSize = True
        Me.lblYearNew.Location = New System.Drawing.Point(618, 30)
        Me.lblYearNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblYearNew.Name = "lblYearNew"
        Me.lblYearNew.Size = New System.Drawing.Size(35, 14)
        Me.lblYearNew.TabIndex = 155
        Me.lblYearNew.Text = "Year"
        '
        'txtYearNew
        '
        Me.txtYearNew.Location = New System.Drawing.Point(622, 48)
        Me.txtYearNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtYearNew.Name = "txtYearNew"
        Me.txtYearNew.Size = New System.Drawing.Size(80, 22)
        Me.txtYearNew.TabIndex = 154
        '
        'lblMonthNew
        '
        Me.lblMonthNew.AutoSize = True
        Me.lblMonthNew.Location = New System.Drawing.Point(511, 30)
        Me.lblMonthNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMonthNew.Name = "lblMonthNew"
        Me.lblMonthNew.Size = New System.Drawing.Size(46, 14)
        Me.lblMonthNew.TabIndex = 153
        Me.lblMonthNew.Text = "Month"
        '
        'ddMonthNew
        '
        Me.ddMonthNew.FormattingEnabled = True
        Me.ddMonthNew.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.ddMonthNew.Location = New System.Drawing.Point(515, 48)
        Me.ddMonthNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddMonthNew.Name = "ddMonthNew"
        Me.ddMonthNew.Size = New System.Drawing.Size(99, 22)
        Me.ddMonthNew.TabIndex = 152
        '
        'lblActualNew
        '
        Me.lblActualNew.AutoSize = True
        Me.lblActualNew.Location = New System.Drawing.Point(212, 31)
        Me.lblActualNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActualNew.Name = "lblActualNew"
        Me.lblActualNew.Size = New System.Drawing.Size(77, 14)
        Me.lblActualNew.TabIndex = 151
        Me.lblActualNew.Text = "Actual Amt."
        '
        'lblTargetNew
        '
        Me.lblTargetNew.AutoSize = True
        Me.lblTargetNew.Location = New System.Drawing.Point(388, 30)
        Me.lblTargetNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTargetNew.Name = "lblTargetNew"
        Me.lblTargetNew.Size = New System.Drawing.Size(80, 14)
        Me.lblTargetNew.TabIndex = 150
        Me.lblTargetNew.Text = "Target Amt."
        '
        'lblQuotaNew
        '
        Me.lblQuotaNew.AutoSize = True
        Me.lblQuotaNew.Location = New System.Drawing.Point(300, 30)
        Me.lblQuotaNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblQuotaNew.Name = "lblQuotaNew"
        Me.lblQuotaNew.Size = New System.Drawing.Size(78, 14)
        Me.lblQuotaNew.TabIndex = 149
        Me.lblQuotaNew.Text = "Quota Amt."
        '
        'txtActualNew
        '
        Me.txtActualNew.Location = New System.Drawing.Point(216, 48)
        Me.txtActualNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtActualNew.Name = "txtActualNew"
        Me.txtActualNew.Size = New System.Drawing.Size(80, 22)
        Me.txtActualNew.TabIndex = 148
        Me.txtActualNew.Text = "0"
        '
        'txtTargetNew
        '
        Me.txtTargetNew.Location = New System.Drawing.Point(392, 48)
        Me.txtTargetNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTargetNew.Name = "txtTargetNew"
        Me.txtTargetNew.Size = New System.Drawing.Size(80, 22)
        Me.txtTargetNew.TabIndex = 147
        Me.txtTargetNew.Text = "0"
        '
        'txtQuotaNew
        '
        Me.txtQuotaNew.Location = New System.Drawing.Point(304, 48)
        Me.txtQuotaNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQuotaNew.Name = "txtQuotaNew"
        Me.txtQuotaNew.Size = New System.Drawing.Size(80, 22)
        Me.txtQuotaNew.TabIndex = 146
        Me.txtQuotaNew.Text = "0"
        '
        'lblUserNew
        '
        Me.lblUserNew.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserNew.Location = New System.Drawing.Point(4, 122)
        Me.lblUserNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserNew.Name = "lblUserNew"
        Me.lblUserNew.Size = New System.Drawing.Size(160, 17)
        Me.lblUserNew.TabIndex = 145
        Me.lblUserNew.Text = "Assigned To"
        '
        'ddUserNew
        '
        Me.ddUserNew.DataSource = Me.DsBudgetUsers3
        Me.ddUserNew.DisplayMember = "Users.UserName"
        Me.ddUserNew.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUserNew.FormattingEnabled = True
        Me.ddUserNew.ItemHeight = 14
        Me.ddUserNew.Location = New System.Drawing.Point(8, 139)
        Me.ddUserNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddUserNew.Name = "ddUserNew"
        Me.ddUserNew.Size = New System.Drawing.Size(156, 22)
        Me.ddUserNew.TabIndex = 144
        Me.ddUserNew.ValueMember = "Users.UserNum"
        '
        'DsBudgetUsers3
        '
        Me.DsBudgetUsers3.DataSetName = "dsBudgetUsers"
        Me.DsBudgetUsers3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtProfileIDNew
        '
        Me.txtProfileIDNew.Location = New System.Drawing.Point(8, 94)
        Me.txtProfileIDNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileIDNew.Name = "txtProfileIDNew"
        Me.txtProfileIDNew.ReadOnly = True
        Me.txtProfileIDNew.Size = New System.Drawing.Size(80, 22)
        Me.txtProfileIDNew.TabIndex = 141
        Me.txtProfileIDNew.Text = "0"
        '
        'cmdProfileLookUpNew
        '
        Me.cmdProfileLookUpNew.Location = New System.Drawing.Point(96, 94)
        Me.cmdProfileLookUpNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdProfileLookUpNew.Name = "cmdProfileLookUpNew"
        Me.cmdProfileLookUpNew.Size = New System.Drawing.Size(43, 25)
        Me.cmdProfileLookUpNew.TabIndex = 140
        Me.cmdProfileLookUpNew.Text = "..."
        '
        'lblProfileIDNew
        '
        Me.lblProfileIDNew.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileIDNew.Location = New System.Drawing.Point(4, 75)
        Me.lblProfileIDNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProfileIDNew.Name = "lblProfileIDNew"
        Me.lblProfileIDNew.Size = New System.Drawing.Size(85, 17)
        Me.lblProfileIDNew.TabIndex = 143
        Me.lblProfileIDNew.Text = "Profile ID"
        '
        'lblDescriptionNew
        '
        Me.lblDescriptionNew.AutoSize = True
        Me.lblDescriptionNew.Location = New System.Drawing.Point(4, 166)
        Me.lblDescriptionNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionNew.Name = "lblDescriptionNew"
        Me.lblDescriptionNew.Size = New System.Drawing.Size(77, 14)
        Me.lblDescriptionNew.TabIndex = 139
        Me.lblDescriptionNew.Text = "Description"
        '
        'txtDescriptionNew
        '
        Me.txtDescriptionNew.Location = New System.Drawing.Point(8, 184)
        Me.txtDescriptionNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDescriptionNew.Multiline = True
        Me.txtDescriptionNew.Name = "txtDescriptionNew"
        Me.txtDescriptionNew.Size = New System.Drawing.Size(605, 34)
        Me.txtDescriptionNew.TabIndex = 138
        '
        'lblBudgetTypeNew
        '
        Me.lblBudgetTypeNew.AutoSize = True
        Me.lblBudgetTypeNew.Location = New System.Drawing.Point(4, 30)
        Me.lblBudgetTypeNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudgetTypeNew.Name = "lblBudgetTypeNew"
        Me.lblBudgetTypeNew.Size = New System.Drawing.Size(86, 14)
        Me.lblBudgetTypeNew.TabIndex = 137
        Me.lblBudgetTypeNew.Text = "Budget Type"
        '
        'ddBudgetTypeNew
        '
        Me.ddBudgetTypeNew.DataSource = Me.DsBudgetTypes3
        Me.ddBudgetTypeNew.DisplayMember = "BudgetType.BudgetType"
        Me.ddBudgetTypeNew.FormattingEnabled = True
        Me.ddBudgetTypeNew.Location = New System.Drawing.Point(8, 48)
        Me.ddBudgetTypeNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddBudgetTypeNew.Name = "ddBudgetTypeNew"
        Me.ddBudgetTypeNew.Size = New System.Drawing.Size(156, 22)
        Me.ddBudgetTypeNew.TabIndex = 136
        Me.ddBudgetTypeNew.ValueMember = "BudgetType.BudgetTypeID"
        '
        'DsBudgetTypes3
        '
        Me.DsBudgetTypes3.DataSetName = "dsBudgetTypes"
        Me.DsBudgetTypes3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblBudget
        '
        Me.lblBudget.AutoSize = True
        Me.lblBudget.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBudget.Location = New System.Drawing.Point(9, 9)
        Me.lblBudget.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBudget.Name = "lblBudget"
        Me.lblBudget.Size = New System.Drawing.Size(75, 18)
        Me.lblBudget.TabIndex = 6
        Me.lblBudget.Text = "Budgets"
        '
        'lblSearchResults
        '
        Me.lblSearchResults.AutoSize = True
        Me.lblSearchResults.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchResults.Location = New System.Drawing.Point(9, 296)
        Me.lblSearchResults.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSearchResults.Name = "lblSearchResults"
        Me.lblSearchResults.Size = New System.Drawing.Size(115, 16)
        Me.lblSearchResults.TabIndex = 9
        Me.lblSearchResults.Text = "Search Results"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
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
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select BudgetTypeID, BudgetType From BudgetType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daBudgetType
        '
        Me.daBudgetType.SelectCommand = Me.SqlSelectCommand1
        Me.daBudgetType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BudgetType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BudgetTypeID", "BudgetTypeID"), New System.Data.Common.DataColumnMapping("BudgetType", "BudgetType")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = resources.GetString("SqlSelectCommand2.CommandText")
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'daBudget
        '
        Me.daBudget.SelectCommand = Me.SqlSelectCommand2
        Me.daBudget.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Budget", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BudgetID", "BudgetID"), New System.Data.Common.DataColumnMapping("BudgetTypeID", "BudgetTypeID"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Usernum", "UserNum"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("Month", "Month"), New System.Data.Common.DataColumnMapping("Year", "Year"), New System.Data.Common.DataColumnMapping("Quota", "Quota"), New System.Data.Common.DataColumnMapping("Target", "Target"), New System.Data.Common.DataColumnMapping("Actual", "Actual"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("BudgetTypeName", "BudgetTypeName")})})
        '
        'dgBudget
        '
        Me.dgBudget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgBudget.Columns.Add(Me.colBudgetID)
        Me.dgBudget.Columns.Add(Me.colBudgetTypeID)
        Me.dgBudget.Columns.Add(Me.colDescr)
        Me.dgBudget.Columns.Add(Me.colUserNum)
        Me.dgBudget.Columns.Add(Me.colUserName)
        Me.dgBudget.Columns.Add(Me.colItemNum)
        Me.dgBudget.Columns.Add(Me.colItemName)
        Me.dgBudget.Columns.Add(Me.colProfileID)
        Me.dgBudget.Columns.Add(Me.colProfileName)
        Me.dgBudget.Columns.Add(Me.colMonth)
        Me.dgBudget.Columns.Add(Me.colYear)
        Me.dgBudget.Columns.Add(Me.colQuota)
        Me.dgBudget.Columns.Add(Me.colTarget)
        Me.dgBudget.Columns.Add(Me.colActual)
        Me.dgBudget.Columns.Add(Me.colDateCreated)
        Me.dgBudget.Columns.Add(Me.colDateChanged)
        Me.dgBudget.Columns.Add(Me.colChangedBy)
        Me.dgBudget.Columns.Add(Me.colBudgetTypeName)
        Me.dgBudget.DataMember = "Budget"
        Me.dgBudget.DataRowTemplate = Me.dataRowTemplate1
        Me.dgBudget.DataSource = Me.DsBudgets1
        Me.dgBudget.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgBudget.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgBudget.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgBudget.Location = New System.Drawing.Point(12, 315)
        Me.dgBudget.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.dgBudget.Name = "dgBudget"
        Me.dgBudget.ReadOnly = True
        Me.dgBudget.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgBudget.Size = New System.Drawing.Size(719, 248)
        Me.dgBudget.TabIndex = 8
        '
        'colBudgetID
        '
        Me.colBudgetID.Title = "Budget ID"
        Me.colBudgetID.VisibleIndex = 0
        Me.colBudgetID.Initialize("BudgetID")
        '
        'colBudgetTypeID
        '
        Me.colBudgetTypeID.Title = "Budget Type ID"
        Me.colBudgetTypeID.Visible = False
        Me.colBudgetTypeID.VisibleIndex = 1
        Me.colBudgetTypeID.Initialize("BudgetTypeID")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 7
        Me.colDescr.Initialize("Descr")
        '
        'colUserNum
        '
        Me.colUserNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUserNum.Title = "User Num"
        Me.colUserNum.Visible = False
        Me.colUserNum.VisibleIndex = 3
        Me.colUserNum.Initialize("UserNum")
        '
        'colUserName
        '
        Me.colUserName.Title = "Assigned To"
        Me.colUserName.VisibleIndex = 4
        Me.colUserName.Initialize("UserName")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Item Num"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 5
        Me.colItemNum.Initialize("ItemNum")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 6
        Me.colItemName.Initialize("ItemName")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 8
        Me.colProfileID.Initialize("ProfileID")
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 9
        Me.colProfileName.Initialize("ProfileName")
        '
        'colMonth
        '
        Me.colMonth.Title = "Month"
        Me.colMonth.VisibleIndex = 10
        Me.colMonth.Initialize("Month")
        '
        'colYear
        '
        Me.colYear.Title = "Year"
        Me.colYear.VisibleIndex = 11
        Me.colYear.Initialize("Year")
        '
        'colQuota
        '
        Me.colQuota.FormatSpecifier = "c"
        Me.colQuota.Title = "Quota Amt."
        Me.colQuota.VisibleIndex = 12
        Me.colQuota.Initialize("Quota")
        '
        'colTarget
        '
        Me.colTarget.FormatSpecifier = "c"
        Me.colTarget.Title = "Target Amt."
        Me.colTarget.VisibleIndex = 13
        Me.colTarget.Initialize("Target")
        '
        'colActual
        '
        Me.colActual.FormatSpecifier = "c"
        Me.colActual.Title = "Actual Amt."
        Me.colActual.VisibleIndex = 14
        Me.colActual.Initialize("Actual")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 15
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 16
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 17
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colBudgetTypeName
        '
        Me.colBudgetTypeName.Title = "Budget Type"
        Me.colBudgetTypeName.VisibleIndex = 2
        Me.colBudgetTypeName.Initialize("BudgetTypeName")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BudgetID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BudgetTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Month)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Year)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quota)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Target)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Actual)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BudgetTypeName)
        '
        'celldataRowTemplate1BudgetID
        '
        Me.celldataRowTemplate1BudgetID.Initialize("BudgetID")
        '
        'celldataRowTemplate1BudgetTypeID
        '
        Me.celldataRowTemplate1BudgetTypeID.Initialize("BudgetTypeID")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1UserNum
        '
        Me.celldataRowTemplate1UserNum.Initialize("UserNum")
        '
        'celldataRowTemplate1UserName
        '
        Me.celldataRowTemplate1UserName.Initialize("UserName")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1ItemName
        '
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1ProfileName
        '
        Me.celldataRowTemplate1ProfileName.Initialize("ProfileName")
        '
        'celldataRowTemplate1Month
        '
        Me.celldataRowTemplate1Month.Initialize("Month")
        '
        'celldataRowTemplate1Year
        '
        Me.celldataRowTemplate1Year.Initialize("Year")
        '
        'celldataRowTemplate1Quota
        '
        Me.celldataRowTemplate1Quota.Initialize("Quota")
        '
        'celldataRowTemplate1Target
        '
        Me.celldataRowTemplate1Target.Initialize("Target")
        '
        'celldataRowTemplate1Actual
        '
        Me.celldataRowTemplate1Actual.Initialize("Actual")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1BudgetTypeName
        '
        Me.celldataRowTemplate1BudgetTypeName.Initialize("BudgetTypeName")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BudgetID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BudgetTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Month)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Year)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quota)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Target)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Actual)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BudgetTypeName)
        '
        'cellColumnManagerRow1BudgetID
        '
        Me.cellColumnManagerRow1BudgetID.Initialize("BudgetID")
        '
        'cellColumnManagerRow1BudgetTypeID
        '
        Me.cellColumnManagerRow1BudgetTypeID.Initialize("BudgetTypeID")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1UserNum
        '
        Me.cellColumnManagerRow1UserNum.Initialize("UserNum")
        '
        'cellColumnManagerRow1UserName
        '
        Me.cellColumnManagerRow1UserName.Initialize("UserName")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1ItemName
        '
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1ProfileName
        '
        Me.cellColumnManagerRow1ProfileName.Initialize("ProfileName")
        '
        'cellColumnManagerRow1Month
        '
        Me.cellColumnManagerRow1Month.Initialize("Month")
        '
        'cellColumnManagerRow1Year
        '
        Me.cellColumnManagerRow1Year.Initialize("Year")
        '
        'cellColumnManagerRow1Quota
        '
        Me.cellColumnManagerRow1Quota.Initialize("Quota")
        '
        'cellColumnManagerRow1Target
        '
        Me.cellColumnManagerRow1Target.Initialize("Target")
        '
        'cellColumnManagerRow1Actual
        '
        Me.cellColumnManagerRow1Actual.Initialize("Actual")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1BudgetTypeName
        '
        Me.cellColumnManagerRow1BudgetTypeName.Initialize("BudgetTypeName")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Create A New Budget"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Edit Selected Budget"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Delete Selected Budget"
        '
        'frmBudget
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(743, 576)
        Me.Controls.Add(Me.dgBudget)
        Me.Controls.Add(Me.lblSearchResults)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblBudget)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmBudget"
        Me.Text = "Budget"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsBudgetRevenueItems1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DsBudgets1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetUsers2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetTypes2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetRevenueItems2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DsBudgetRevenueItems3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetUsers3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBudgetTypes3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBudget, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
