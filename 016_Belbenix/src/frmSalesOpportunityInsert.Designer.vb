Partial Class frmSalesOpportunityInsert
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtActualAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateClosed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dteEstimatedClose As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEstimatedAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dteLostDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkLost As System.Windows.Forms.CheckBox
    Friend WithEvents ddLostReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkExpired As System.Windows.Forms.CheckBox
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents ddWorkingWithProfileID As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferredbyProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ddProbability As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkStarted As System.Windows.Forms.CheckBox
    Friend WithEvents DteDateStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteExpireDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSalesOpportunity1 As Belbenix.dsSalesOpportunity
    Friend WithEvents cmdProfileLookUp2 As System.Windows.Forms.Button
    Friend WithEvents txtReferredByProfileName As System.Windows.Forms.TextBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSaleOpportunityRevenueItems1 As Belbenix.dsSaleOpportunityRevenueItems
    Friend WithEvents daProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSalesOpportunityProfiles1 As Belbenix.dsSalesOpportunityProfiles
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSalesOpportunityUsers1 As Belbenix.dsSalesOpportunityUsers
    Friend WithEvents txtInitialPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgSales As Xceed.Grid.GridControl
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents Column2 As Xceed.Grid.Column
    Friend WithEvents Column3 As Xceed.Grid.Column
    Friend WithEvents Column4 As Xceed.Grid.Column
    Friend WithEvents Column5 As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column4 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column5 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtActualAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.dteDateClosed = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddSource = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.DsSaleOpportunityRevenueItems1 = New Belbenix.dsSaleOpportunityRevenueItems()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dteEstimatedClose = New System.Windows.Forms.DateTimePicker()
        Me.txtEstimatedAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteLostDate = New System.Windows.Forms.DateTimePicker()
        Me.chkLost = New System.Windows.Forms.CheckBox()
        Me.ddLostReason = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dteExpireDate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkExpired = New System.Windows.Forms.CheckBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.DsSalesOpportunityUsers1 = New Belbenix.dsSalesOpportunityUsers()
        Me.ddWorkingWithProfileID = New System.Windows.Forms.ComboBox()
        Me.DsSalesOpportunityProfiles1 = New Belbenix.dsSalesOpportunityProfiles()
        Me.txtReferredbyProfileID = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddProbability = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DteDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.chkStarted = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.DsSalesOpportunity1 = New Belbenix.dsSalesOpportunity()
        Me.cmdProfileLookUp2 = New System.Windows.Forms.Button()
        Me.txtReferredByProfileName = New System.Windows.Forms.TextBox()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.txtInitialPayment = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgSales = New Xceed.Grid.GridControl()
        Me.Column1 = New Xceed.Grid.Column()
        Me.Column2 = New Xceed.Grid.Column()
        Me.Column3 = New Xceed.Grid.Column()
        Me.Column4 = New Xceed.Grid.Column()
        Me.Column5 = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column5 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column5 = New Xceed.Grid.ColumnManagerCell()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.DsSaleOpportunityRevenueItems1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSalesOpportunityUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSalesOpportunityProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsSalesOpportunity1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(8, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 23)
        Me.cmdSave.TabIndex = 37
        Me.cmdSave.Text = "Save"
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(6, 19)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(695, 134)
        Me.txtDescr.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Internal Notes"
        '
        'txtActualAmount
        '
        Me.txtActualAmount.Enabled = False
        Me.txtActualAmount.Location = New System.Drawing.Point(240, 68)
        Me.txtActualAmount.Name = "txtActualAmount"
        Me.txtActualAmount.Size = New System.Drawing.Size(146, 22)
        Me.txtActualAmount.TabIndex = 4
        Me.txtActualAmount.Text = "0"
        Me.txtActualAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(239, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Actual Amount"
        '
        'chkClosed
        '
        Me.chkClosed.Location = New System.Drawing.Point(7, 68)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.Size = New System.Drawing.Size(75, 24)
        Me.chkClosed.TabIndex = 2
        Me.chkClosed.Text = "Closed"
        '
        'dteDateClosed
        '
        Me.dteDateClosed.Enabled = False
        Me.dteDateClosed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateClosed.Location = New System.Drawing.Point(96, 68)
        Me.dteDateClosed.Name = "dteDateClosed"
        Me.dteDateClosed.Size = New System.Drawing.Size(126, 22)
        Me.dteDateClosed.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(95, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Date Closed (Sold)"
        '
        'ddSource
        '
        Me.ddSource.Location = New System.Drawing.Point(5, 214)
        Me.ddSource.Name = "ddSource"
        Me.ddSource.Size = New System.Drawing.Size(297, 22)
        Me.ddSource.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Source"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(104, 3)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(88, 23)
        Me.cmdDone.TabIndex = 38
        Me.cmdDone.Text = "Done"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(296, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ADD NEW SALES/LEAD OPPORTUNITY:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Profile ID"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Product (Revenue Item)"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataSource = Me.DsSaleOpportunityRevenueItems1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.Location = New System.Drawing.Point(6, 28)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(296, 22)
        Me.ddRevenueItem.TabIndex = 10
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsSaleOpportunityRevenueItems1
        '
        Me.DsSaleOpportunityRevenueItems1.DataSetName = "dsSaleOpportunityRevenueItems"
        Me.DsSaleOpportunityRevenueItems1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSaleOpportunityRevenueItems1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(308, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Estimated Close"
        '
        'dteEstimatedClose
        '
        Me.dteEstimatedClose.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEstimatedClose.Location = New System.Drawing.Point(308, 28)
        Me.dteEstimatedClose.Name = "dteEstimatedClose"
        Me.dteEstimatedClose.Size = New System.Drawing.Size(122, 22)
        Me.dteEstimatedClose.TabIndex = 12
        '
        'txtEstimatedAmount
        '
        Me.txtEstimatedAmount.Location = New System.Drawing.Point(436, 28)
        Me.txtEstimatedAmount.Name = "txtEstimatedAmount"
        Me.txtEstimatedAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtEstimatedAmount.TabIndex = 14
        Me.txtEstimatedAmount.Text = "0"
        Me.txtEstimatedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(436, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Est. Amount"
        '
        'dteLostDate
        '
        Me.dteLostDate.Enabled = False
        Me.dteLostDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteLostDate.Location = New System.Drawing.Point(95, 108)
        Me.dteLostDate.Name = "dteLostDate"
        Me.dteLostDate.Size = New System.Drawing.Size(127, 22)
        Me.dteLostDate.TabIndex = 6
        '
        'chkLost
        '
        Me.chkLost.Location = New System.Drawing.Point(8, 108)
        Me.chkLost.Name = "chkLost"
        Me.chkLost.Size = New System.Drawing.Size(61, 24)
        Me.chkLost.TabIndex = 5
        Me.chkLost.Text = "Lost"
        '
        'ddLostReason
        '
        Me.ddLostReason.Enabled = False
        Me.ddLostReason.Location = New System.Drawing.Point(240, 108)
        Me.ddLostReason.Name = "ddLostReason"
        Me.ddLostReason.Size = New System.Drawing.Size(146, 22)
        Me.ddLostReason.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(93, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Date Lost"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(237, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Lost Reason"
        '
        'dteExpireDate
        '
        Me.dteExpireDate.Enabled = False
        Me.dteExpireDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteExpireDate.Location = New System.Drawing.Point(104, 301)
        Me.dteExpireDate.Name = "dteExpireDate"
        Me.dteExpireDate.Size = New System.Drawing.Size(112, 22)
        Me.dteExpireDate.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 285)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "This Offer Expires"
        '
        'chkExpired
        '
        Me.chkExpired.Location = New System.Drawing.Point(8, 301)
        Me.chkExpired.Name = "chkExpired"
        Me.chkExpired.Size = New System.Drawing.Size(78, 24)
        Me.chkExpired.TabIndex = 8
        Me.chkExpired.Text = "Expires"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(6, 49)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(100, 22)
        Me.txtProfileID.TabIndex = 0
        Me.txtProfileID.Text = "0"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(7, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Assigned To"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 16)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Working With"
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.DataSource = Me.DsSalesOpportunityUsers1
        Me.ddAssignedTo.DisplayMember = "Users.UserName"
        Me.ddAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAssignedTo.Location = New System.Drawing.Point(7, 132)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(296, 22)
        Me.ddAssignedTo.TabIndex = 3
        Me.ddAssignedTo.ValueMember = "Users.UserNum"
        '
        'DsSalesOpportunityUsers1
        '
        Me.DsSalesOpportunityUsers1.DataSetName = "dsSalesOpportunityUsers"
        Me.DsSalesOpportunityUsers1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSalesOpportunityUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddWorkingWithProfileID
        '
        Me.ddWorkingWithProfileID.DataSource = Me.DsSalesOpportunityProfiles1
        Me.ddWorkingWithProfileID.DisplayMember = "Profile.ASF"
        Me.ddWorkingWithProfileID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddWorkingWithProfileID.Location = New System.Drawing.Point(6, 91)
        Me.ddWorkingWithProfileID.Name = "ddWorkingWithProfileID"
        Me.ddWorkingWithProfileID.Size = New System.Drawing.Size(296, 22)
        Me.ddWorkingWithProfileID.TabIndex = 2
        Me.ddWorkingWithProfileID.ValueMember = "Profile.ProfileId"
        '
        'DsSalesOpportunityProfiles1
        '
        Me.DsSalesOpportunityProfiles1.DataSetName = "dsSalesOpportunityProfiles"
        Me.DsSalesOpportunityProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSalesOpportunityProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtReferredbyProfileID
        '
        Me.txtReferredbyProfileID.Location = New System.Drawing.Point(5, 258)
        Me.txtReferredbyProfileID.Name = "txtReferredbyProfileID"
        Me.txtReferredbyProfileID.Size = New System.Drawing.Size(100, 22)
        Me.txtReferredbyProfileID.TabIndex = 6
        Me.txtReferredbyProfileID.Text = "0"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 242)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 16)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Referred by Profile ID"
        '
        'ddProbability
        '
        Me.ddProbability.Location = New System.Drawing.Point(6, 173)
        Me.ddProbability.Name = "ddProbability"
        Me.ddProbability.Size = New System.Drawing.Size(296, 22)
        Me.ddProbability.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 157)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 16)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Status/Probability"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(94, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 16)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "Date Started"
        '
        'DteDateStarted
        '
        Me.DteDateStarted.Enabled = False
        Me.DteDateStarted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DteDateStarted.Location = New System.Drawing.Point(96, 26)
        Me.DteDateStarted.Name = "DteDateStarted"
        Me.DteDateStarted.Size = New System.Drawing.Size(126, 22)
        Me.DteDateStarted.TabIndex = 1
        '
        'chkStarted
        '
        Me.chkStarted.Checked = True
        Me.chkStarted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStarted.Location = New System.Drawing.Point(7, 26)
        Me.chkStarted.Name = "chkStarted"
        Me.chkStarted.Size = New System.Drawing.Size(78, 24)
        Me.chkStarted.TabIndex = 0
        Me.chkStarted.Text = "Started"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkLost)
        Me.GroupBox1.Controls.Add(Me.ddLostReason)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtActualAmount)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkClosed)
        Me.GroupBox1.Controls.Add(Me.dteDateClosed)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.DteDateStarted)
        Me.GroupBox1.Controls.Add(Me.chkStarted)
        Me.GroupBox1.Controls.Add(Me.dteLostDate)
        Me.GroupBox1.Location = New System.Drawing.Point(318, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 161)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status"
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(110, 49)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 1
        Me.cmdProfileLookUp.Text = "..."
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileName.Location = New System.Drawing.Point(150, 49)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(560, 15)
        Me.txtProfileName.TabIndex = 59
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'DsSalesOpportunity1
        '
        Me.DsSalesOpportunity1.DataSetName = "dsSalesOpportunity"
        Me.DsSalesOpportunity1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSalesOpportunity1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdProfileLookUp2
        '
        Me.cmdProfileLookUp2.Location = New System.Drawing.Point(109, 258)
        Me.cmdProfileLookUp2.Name = "cmdProfileLookUp2"
        Me.cmdProfileLookUp2.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp2.TabIndex = 7
        Me.cmdProfileLookUp2.Text = "..."
        '
        'txtReferredByProfileName
        '
        Me.txtReferredByProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReferredByProfileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferredByProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferredByProfileName.Location = New System.Drawing.Point(157, 258)
        Me.txtReferredByProfileName.Name = "txtReferredByProfileName"
        Me.txtReferredByProfileName.ReadOnly = True
        Me.txtReferredByProfileName.Size = New System.Drawing.Size(560, 15)
        Me.txtReferredByProfileName.TabIndex = 61
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlSelectCommand1
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daProfiles
        '
        Me.daProfiles.SelectCommand = Me.SqlSelectCommand2
        Me.daProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT ASF, ProfileId FROM Profile"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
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
        'txtInitialPayment
        '
        Me.txtInitialPayment.Location = New System.Drawing.Point(542, 28)
        Me.txtInitialPayment.Name = "txtInitialPayment"
        Me.txtInitialPayment.Size = New System.Drawing.Size(100, 22)
        Me.txtInitialPayment.TabIndex = 63
        Me.txtInitialPayment.Text = "0"
        Me.txtInitialPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(542, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 16)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Initial Payment"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 329)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(728, 195)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgSales)
        Me.TabPage1.Controls.Add(Me.cmdAdd)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtInitialPayment)
        Me.TabPage1.Controls.Add(Me.ddRevenueItem)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.dteEstimatedClose)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtEstimatedAmount)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(720, 168)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Products (Revenue Items)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgSales
        '
        Me.dgSales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSales.Columns.Add(Me.Column1)
        Me.dgSales.Columns.Add(Me.Column2)
        Me.dgSales.Columns.Add(Me.Column3)
        Me.dgSales.Columns.Add(Me.Column4)
        Me.dgSales.Columns.Add(Me.Column5)
        Me.dgSales.DataRowTemplate = Me.dataRowTemplate1
        Me.dgSales.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgSales.Location = New System.Drawing.Point(6, 56)
        Me.dgSales.Name = "dgSales"
        Me.dgSales.ReadOnly = True
        Me.dgSales.Size = New System.Drawing.Size(711, 85)
        Me.dgSales.TabIndex = 65
        '
        'Column1
        '
        Me.Column1.Title = "Revenue Item"
        Me.Column1.VisibleIndex = 0
        Me.Column1.Width = 275
        Me.Column1.Initialize("RevenueItem", GetType(String))
        '
        'Column2
        '
        Me.Column2.FormatSpecifier = "d"
        Me.Column2.Title = "Estimated Close"
        Me.Column2.VisibleIndex = 1
        Me.Column2.Width = 128
        Me.Column2.Initialize("EstimatedClose", GetType(Date))
        '
        'Column3
        '
        Me.Column3.FormatSpecifier = "c"
        Me.Column3.Title = "Est. Amount"
        Me.Column3.VisibleIndex = 2
        Me.Column3.Width = 111
        Me.Column3.Initialize("EstimatedAmount", GetType(Double))
        '
        'Column4
        '
        Me.Column4.FormatSpecifier = "c"
        Me.Column4.VisibleIndex = 3
        Me.Column4.Width = 111
        Me.Column4.Initialize("InitialPayment", GetType(Double))
        '
        'Column5
        '
        Me.Column5.VisibleIndex = 4
        Me.Column5.Initialize("ItemNum", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column5)
        Me.celldataRowTemplate1Column1.Initialize("RevenueItem")
        Me.celldataRowTemplate1Column2.Initialize("EstimatedClose")
        Me.celldataRowTemplate1Column3.Initialize("EstimatedAmount")
        Me.celldataRowTemplate1Column4.Initialize("InitialPayment")
        Me.celldataRowTemplate1Column5.Initialize("ItemNum")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column5)
        Me.cellColumnManagerRow1Column1.Initialize("RevenueItem")
        Me.cellColumnManagerRow1Column2.Initialize("EstimatedClose")
        Me.cellColumnManagerRow1Column3.Initialize("EstimatedAmount")
        Me.cellColumnManagerRow1Column4.Initialize("InitialPayment")
        Me.cellColumnManagerRow1Column5.Initialize("ItemNum")
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(648, 27)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(77, 23)
        Me.cmdAdd.TabIndex = 64
        Me.cmdAdd.Text = "Add >>"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtDescr)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(728, 168)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Internal Notes"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Remove Selected Revenue Item"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtReferredByProfileName)
        Me.Panel1.Controls.Add(Me.ddSource)
        Me.Panel1.Controls.Add(Me.txtProfileName)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtReferredbyProfileID)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtProfileID)
        Me.Panel1.Controls.Add(Me.dteExpireDate)
        Me.Panel1.Controls.Add(Me.cmdProfileLookUp2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cmdProfileLookUp)
        Me.Panel1.Controls.Add(Me.chkExpired)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.ddProbability)
        Me.Panel1.Controls.Add(Me.ddAssignedTo)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ddWorkingWithProfileID)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 329)
        Me.Panel1.TabIndex = 62
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdDone)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 524)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(728, 29)
        Me.Panel2.TabIndex = 63
        '
        'frmSalesOpportunityInsert
        '
        Me.ClientSize = New System.Drawing.Size(728, 553)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSalesOpportunityInsert"
        Me.Text = "Add Sales Opportunity"
        CType(Me.DsSaleOpportunityRevenueItems1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSalesOpportunityUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSalesOpportunityProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsSalesOpportunity1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
