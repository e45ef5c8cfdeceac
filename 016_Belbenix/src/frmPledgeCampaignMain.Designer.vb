<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPledgeCampaignMain
    Inherits WC_WindowsForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtCampaignName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddPledgeCampaignType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGoal As System.Windows.Forms.TextBox
    Friend WithEvents daPledgeCampaignType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsPledgeCampaignType1 As dsPledgeCampaignType
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents daPledgeCampaign As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsPledgeCampaign1 As dsPledgeCampaign
    Friend WithEvents lblPledgeCampaignID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgPledges As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents daPledge As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsPledgesAndProfiles1 As dsPledgesAndProfiles
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents colUserName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UserName As Xceed.Grid.DataCell
    Friend WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1StartDate As Xceed.Grid.DataCell
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EndDate As Xceed.Grid.DataCell
    Friend WithEvents colPledgeLevel As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeLevel As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeLevel As Xceed.Grid.DataCell
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents colPledgeTotal As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeTotal As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeTotal As Xceed.Grid.DataCell
    Friend WithEvents colPledgeYears As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmountPerCycle As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowAmountPerCycle As Xceed.Grid.DataCell
    Friend WithEvents colAnnualAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowAnnualAmount As Xceed.Grid.DataCell
    Friend WithEvents colAmountDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowAmountDue As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTotalPaid As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AmountPerCycle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AnnualAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AmountDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TotalPaid As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colTotalPaid As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeYears As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeYears As Xceed.Grid.DataCell
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents colBillingCycle As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillingCycle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillingCycle As Xceed.Grid.DataCell
    Friend WithEvents colCustom1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Custom1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Custom1 As Xceed.Grid.DataCell
    Friend WithEvents colCustom2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Custom2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Custom2 As Xceed.Grid.DataCell
    Friend WithEvents colCustom3 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Custom3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Custom3 As Xceed.Grid.DataCell
    Friend WithEvents colCustom4 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Custom4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Custom4 As Xceed.Grid.DataCell
    Friend WithEvents colCustom5 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Custom5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Custom5 As Xceed.Grid.DataCell
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Label10 As Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPledgeCampaignMain))
        Me.txtCampaignName = New System.Windows.Forms.TextBox()
        Me.DsPledgeCampaign1 = New dsPledgeCampaign()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddPledgeCampaignType = New System.Windows.Forms.ComboBox()
        Me.DsPledgeCampaignType1 = New dsPledgeCampaignType()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGoal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.daPledgeCampaignType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgPledges = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeLevel = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeTotal = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeYears = New Xceed.Grid.DataBoundColumn()
        Me.colAmountPerCycle = New Xceed.Grid.DataBoundColumn()
        Me.colAnnualAmount = New Xceed.Grid.DataBoundColumn()
        Me.colAmountDue = New Xceed.Grid.DataBoundColumn()
        Me.colTotalPaid = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colBillingCycle = New Xceed.Grid.DataBoundColumn()
        Me.colCustom1 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom2 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom3 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom4 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom5 = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeLevel = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeTotal = New Xceed.Grid.DataCell()
        Me.celldataRowAmountPerCycle = New Xceed.Grid.DataCell()
        Me.celldataRowAnnualAmount = New Xceed.Grid.DataCell()
        Me.celldataRowAmountDue = New Xceed.Grid.DataCell()
        Me.celldataRowTotalPaid = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeYears = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingCycle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.DsPledgesAndProfiles1 = New dsPledgesAndProfiles()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeLevel = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeTotal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeYears = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AmountPerCycle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AnnualAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AmountDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TotalPaid = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingCycle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.daPledgeCampaign = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lblPledgeCampaignID = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.daPledge = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        CType(Me.DsPledgeCampaign1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPledgeCampaignType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgPledges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPledgesAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCampaignName
        '
        Me.txtCampaignName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledgeCampaign1, "PledgeCampaign.CampaignName", True))
        Me.txtCampaignName.Location = New System.Drawing.Point(8, 32)
        Me.txtCampaignName.MaxLength = 100
        Me.txtCampaignName.Name = "txtCampaignName"
        Me.txtCampaignName.Size = New System.Drawing.Size(704, 22)
        Me.txtCampaignName.TabIndex = 0
        '
        'DsPledgeCampaign1
        '
        Me.DsPledgeCampaign1.DataSetName = "dsPledgeCampaign"
        Me.DsPledgeCampaign1.EnforceConstraints = False
        Me.DsPledgeCampaign1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledgeCampaign1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Pledge Campaign Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Campaign Description"
        '
        'txtDescr
        '
        Me.txtDescr.AcceptsReturn = True
        Me.txtDescr.AcceptsTab = True
        Me.txtDescr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledgeCampaign1, "PledgeCampaign.Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(8, 176)
        Me.txtDescr.MaxLength = 4000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(720, 235)
        Me.txtDescr.TabIndex = 2
        '
        'dteStartDate
        '
        Me.dteStartDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsPledgeCampaign1, "PledgeCampaign.StartDate", True))
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(8, 128)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(128, 22)
        Me.dteStartDate.TabIndex = 5
        '
        'dteEndDate
        '
        Me.dteEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsPledgeCampaign1, "PledgeCampaign.EndDate", True))
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(152, 128)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(128, 22)
        Me.dteEndDate.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Start Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(152, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "End Date"
        '
        'ddPledgeCampaignType
        '
        Me.ddPledgeCampaignType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsPledgeCampaign1, "PledgeCampaign.PledgeCampaignTypeID", True))
        Me.ddPledgeCampaignType.DataSource = Me.DsPledgeCampaignType1
        Me.ddPledgeCampaignType.DisplayMember = "PledgeCampaignType.PledgeCampaignType"
        Me.ddPledgeCampaignType.Location = New System.Drawing.Point(8, 80)
        Me.ddPledgeCampaignType.Name = "ddPledgeCampaignType"
        Me.ddPledgeCampaignType.Size = New System.Drawing.Size(384, 22)
        Me.ddPledgeCampaignType.TabIndex = 9
        Me.ddPledgeCampaignType.ValueMember = "PledgeCampaignType.PledgeCampaignTypeID"
        '
        'DsPledgeCampaignType1
        '
        Me.DsPledgeCampaignType1.DataSetName = "dsPledgeCampaignType"
        Me.DsPledgeCampaignType1.EnforceConstraints = False
        Me.DsPledgeCampaignType1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledgeCampaignType1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Pledge Campaign Type"
        '
        'txtGoal
        '
        Me.txtGoal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledgeCampaign1, "PledgeCampaign.Goal", True))
        Me.txtGoal.Location = New System.Drawing.Point(296, 128)
        Me.txtGoal.Name = "txtGoal"
        Me.txtGoal.Size = New System.Drawing.Size(96, 22)
        Me.txtGoal.TabIndex = 13
        Me.txtGoal.Text = "0"
        Me.txtGoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(296, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Campaign Goal"
        '
        'daPledgeCampaignType
        '
        Me.daPledgeCampaignType.SelectCommand = Me.SqlSelectCommand1
        Me.daPledgeCampaignType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PledgeCampaignType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PledgeCampaignTypeID", "PledgeCampaignTypeID"), New System.Data.Common.DataColumnMapping("PledgeCampaignType", "PledgeCampaignType"), New System.Data.Common.DataColumnMapping("Descr", "Descr")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT PledgeCampaignTypeID, PledgeCampaignType, Descr FROM PledgeCampaignType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(408, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Campaign Year"
        '
        'txtYear
        '
        Me.txtYear.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledgeCampaign1, "PledgeCampaign.CampaignYear", True))
        Me.txtYear.Location = New System.Drawing.Point(408, 128)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(96, 22)
        Me.txtYear.TabIndex = 15
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(744, 456)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtCampaignName)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtYear)
        Me.TabPage1.Controls.Add(Me.txtGoal)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ddPledgeCampaignType)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtDescr)
        Me.TabPage1.Controls.Add(Me.dteStartDate)
        Me.TabPage1.Controls.Add(Me.dteEndDate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(736, 429)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Pledge Campaign"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.dgPledges)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(736, 430)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pledges"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(712, 48)
        Me.Label10.TabIndex = 83
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'dgPledges
        '
        Me.dgPledges.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgPledges.Columns.Add(Me.colASF)
        Me.dgPledges.Columns.Add(Me.colUserName)
        Me.dgPledges.Columns.Add(Me.colPledgeID)
        Me.dgPledges.Columns.Add(Me.colProfileID)
        Me.dgPledges.Columns.Add(Me.colStartDate)
        Me.dgPledges.Columns.Add(Me.colEndDate)
        Me.dgPledges.Columns.Add(Me.colPledgeLevel)
        Me.dgPledges.Columns.Add(Me.colAssignedTo)
        Me.dgPledges.Columns.Add(Me.colPledgeTotal)
        Me.dgPledges.Columns.Add(Me.colTotalPaid)
        Me.dgPledges.Columns.Add(Me.colPledgeYears)
        Me.dgPledges.Columns.Add(Me.colNotes)
        Me.dgPledges.Columns.Add(Me.colItemNum)
        Me.dgPledges.Columns.Add(Me.colBillingCycle)
        Me.dgPledges.Columns.Add(Me.colAmountPerCycle)
        Me.dgPledges.Columns.Add(Me.colAnnualAmount)
        Me.dgPledges.Columns.Add(Me.colAmountDue)
        Me.dgPledges.Columns.Add(Me.colCustom1)
        Me.dgPledges.Columns.Add(Me.colCustom2)
        Me.dgPledges.Columns.Add(Me.colCustom3)
        Me.dgPledges.Columns.Add(Me.colCustom4)
        Me.dgPledges.Columns.Add(Me.colCustom5)
        Me.dgPledges.Columns.Add(Me.colItemName)
        Me.dgPledges.ContextMenu = Me.ContextMenu1
        Me.dgPledges.DataMember = "Pledge"
        Me.dgPledges.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPledges.DataSource = Me.DsPledgesAndProfiles1
        Me.dgPledges.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPledges.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPledges.Location = New System.Drawing.Point(8, 72)
        Me.dgPledges.Name = "dgPledges"
        Me.dgPledges.ReadOnly = True
        Me.dgPledges.Size = New System.Drawing.Size(720, 343)
        Me.dgPledges.TabIndex = 82
        '
        'colASF
        '
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 279
        Me.colASF.Initialize("ASF")
        '
        'colUserName
        '
        Me.colUserName.Title = "Assigned To"
        Me.colUserName.VisibleIndex = 5
        Me.colUserName.Width = 157
        Me.colUserName.Initialize("UserName")
        '
        'colPledgeID
        '
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.VisibleIndex = 6
        Me.colPledgeID.Initialize("PledgeID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 7
        Me.colProfileID.Initialize("ProfileID")
        '
        'colStartDate
        '
        Me.colStartDate.FormatSpecifier = "d"
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 3
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.FormatSpecifier = "d"
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 4
        Me.colEndDate.Initialize("EndDate")
        '
        'colPledgeLevel
        '
        Me.colPledgeLevel.Title = "Pledge Level"
        Me.colPledgeLevel.VisibleIndex = 2
        Me.colPledgeLevel.Width = 208
        Me.colPledgeLevel.Initialize("PledgeLevel")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 8
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 9
        Me.colItemNum.Initialize("ItemNum")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item Name"
        Me.colItemName.VisibleIndex = 10
        Me.colItemName.Width = 200
        Me.colItemName.Initialize("ItemName")
        '
        'colPledgeTotal
        '
        Me.colPledgeTotal.FormatSpecifier = "c"
        Me.colPledgeTotal.Title = "Pledge Total"
        Me.colPledgeTotal.VisibleIndex = 1
        Me.colPledgeTotal.Initialize("PledgeTotal")
        '
        'colTotalPaid
        '
        Me.colTotalPaid.ReadOnly = True
        Me.colTotalPaid.FormatSpecifier = "c"
        Me.colTotalPaid.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTotalPaid.Title = "Amount Paid"
        Me.colTotalPaid.VisibleIndex = 11
        Me.colTotalPaid.Initialize("TotalPaid")
        '
        'colAmountDue
        '
        Me.colAmountDue.ReadOnly = True
        Me.colAmountDue.FormatSpecifier = "c"
        Me.colAmountDue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountDue.Title = "Amount Due"
        Me.colAmountDue.VisibleIndex = 12
        Me.colAmountDue.Width = 143
        Me.colAmountDue.Initialize("AmountDue")
        '
        'colPledgeYears
        '
        Me.colPledgeYears.Title = "Pledge Years"
        Me.colPledgeYears.VisibleIndex = 13
        Me.colPledgeYears.Initialize("PledgeYears")
        '
        'colBillingCycle
        '
        Me.colBillingCycle.Title = "Billing Cycle"
        Me.colBillingCycle.VisibleIndex = 14
        Me.colBillingCycle.Width = 123
        Me.colBillingCycle.Initialize("BillingCycle")
        '
        'colAmountPerCycle
        '
        Me.colAmountPerCycle.ReadOnly = True
        Me.colAmountPerCycle.FormatSpecifier = "c"
        Me.colAmountPerCycle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountPerCycle.Title = "Amount Per Cycle"
        Me.colAmountPerCycle.VisibleIndex = 15
        Me.colAmountPerCycle.Width = 153
        Me.colAmountPerCycle.Initialize("AmountPerCycle")
        '
        'colAnnualAmount
        '
        Me.colAnnualAmount.ReadOnly = True
        Me.colAnnualAmount.FormatSpecifier = "c"
        Me.colAnnualAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAnnualAmount.Title = "Annual Amount"
        Me.colAnnualAmount.VisibleIndex = 16
        Me.colAnnualAmount.Width = 143
        Me.colAnnualAmount.Initialize("AnnualAmount")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 17
        Me.colNotes.Width = 362
        Me.colNotes.Initialize("Notes")
        '
        'colCustom1
        '
        Me.colCustom1.Title = "Custom1"
        Me.colCustom1.VisibleIndex = 18
        Me.colCustom1.Initialize("Custom1")
        '
        'colCustom2
        '
        Me.colCustom2.Title = "Custom2"
        Me.colCustom2.VisibleIndex = 19
        Me.colCustom2.Initialize("Custom2")
        '
        'colCustom3
        '
        Me.colCustom3.Title = "Custom3"
        Me.colCustom3.VisibleIndex = 20
        Me.colCustom3.Initialize("Custom3")
        '
        'colCustom4
        '
        Me.colCustom4.Title = "Custom4"
        Me.colCustom4.VisibleIndex = 21
        Me.colCustom4.Initialize("Custom4")
        '
        'colCustom5
        '
        Me.colCustom5.Title = "Custom5"
        Me.colCustom5.VisibleIndex = 22
        Me.colCustom5.Initialize("Custom5")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem3, Me.MenuItem1, Me.MenuItem2, Me.MenuItem5})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Select All"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "New Pledge"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "View Selected Pledges"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "Delete Pledge"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeLevel)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeTotal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeYears)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowAmountPerCycle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowAnnualAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowAmountDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTotalPaid)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingCycle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        Me.celldataRowTemplate1UserName.Initialize("UserName")
        Me.celldataRowTemplate1PledgeID.Initialize("PledgeID")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        Me.celldataRowTemplate1PledgeLevel.Initialize("PledgeLevel")
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        Me.celldataRowTemplate1PledgeTotal.Initialize("PledgeTotal")
        Me.celldataRowTemplate1PledgeYears.Initialize("PledgeYears")
        Me.celldataRowAmountPerCycle.Initialize("AmountPerCycle")
        Me.celldataRowAnnualAmount.Initialize("AnnualAmount")
        Me.celldataRowAmountDue.Initialize("AmountDue")
        Me.celldataRowTotalPaid.Initialize("TotalPaid")
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        Me.celldataRowTemplate1BillingCycle.Initialize("BillingCycle")
        Me.celldataRowTemplate1Custom1.Initialize("Custom1")
        Me.celldataRowTemplate1Custom2.Initialize("Custom2")
        Me.celldataRowTemplate1Custom3.Initialize("Custom3")
        Me.celldataRowTemplate1Custom4.Initialize("Custom4")
        Me.celldataRowTemplate1Custom5.Initialize("Custom5")
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        '
        'DsPledgesAndProfiles1
        '
        Me.DsPledgesAndProfiles1.DataSetName = "dsPledgesAndProfiles"
        Me.DsPledgesAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledgesAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeLevel)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeTotal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeYears)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountPerCycle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnnualAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TotalPaid)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingCycle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1UserName.Initialize("UserName")
        Me.cellColumnManagerRow1PledgeID.Initialize("PledgeID")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        Me.cellColumnManagerRow1PledgeLevel.Initialize("PledgeLevel")
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        Me.cellColumnManagerRow1PledgeTotal.Initialize("PledgeTotal")
        Me.cellColumnManagerRow1PledgeYears.Initialize("PledgeYears")
        Me.cellColumnManagerRow1AmountPerCycle.Initialize("AmountPerCycle")
        Me.cellColumnManagerRow1AnnualAmount.Initialize("AnnualAmount")
        Me.cellColumnManagerRow1AmountDue.Initialize("AmountDue")
        Me.cellColumnManagerRow1TotalPaid.Initialize("TotalPaid")
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        Me.cellColumnManagerRow1BillingCycle.Initialize("BillingCycle")
        Me.cellColumnManagerRow1Custom1.Initialize("Custom1")
        Me.cellColumnManagerRow1Custom2.Initialize("Custom2")
        Me.cellColumnManagerRow1Custom3.Initialize("Custom3")
        Me.cellColumnManagerRow1Custom4.Initialize("Custom4")
        Me.cellColumnManagerRow1Custom5.Initialize("Custom5")
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "PLEDGES"
        '
        'daPledgeCampaign
        '
        Me.daPledgeCampaign.DeleteCommand = Me.SqlDeleteCommand1
        Me.daPledgeCampaign.InsertCommand = Me.SqlInsertCommand1
        Me.daPledgeCampaign.SelectCommand = Me.SqlSelectCommand2
        Me.daPledgeCampaign.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PledgeCampaign", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PledgeCampaignID", "PledgeCampaignID"), New System.Data.Common.DataColumnMapping("CampaignName", "CampaignName"), New System.Data.Common.DataColumnMapping("PledgeCampaignTypeID", "PledgeCampaignTypeID"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("Goal", "Goal"), New System.Data.Common.DataColumnMapping("CampaignYear", "CampaignYear"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daPledgeCampaign.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CampaignName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CampaignYear", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Goal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Goal", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CampaignName", System.Data.SqlDbType.NVarChar, 100, "CampaignName"), New System.Data.SqlClient.SqlParameter("@PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, "PledgeCampaignTypeID"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@Goal", System.Data.SqlDbType.Float, 8, "Goal"), New System.Data.SqlClient.SqlParameter("@CampaignYear", System.Data.SqlDbType.Int, 4, "CampaignYear"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT PledgeCampaignID, CampaignName, PledgeCampaignTypeID, Descr, StartDate, EndDate, Goal, CampaignYear, ChangedBy, DateCreated, DateChanged FROM PledgeCampaign"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CampaignName", System.Data.SqlDbType.NVarChar, 100, "CampaignName"), New System.Data.SqlClient.SqlParameter("@PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, "PledgeCampaignTypeID"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@Goal", System.Data.SqlDbType.Float, 8, "Goal"), New System.Data.SqlClient.SqlParameter("@CampaignYear", System.Data.SqlDbType.Int, 4, "CampaignYear"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CampaignName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CampaignYear", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Goal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Goal", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@PledgeCampaignID", System.Data.SqlDbType.Int, 4, "PledgeCampaignID")})
        '
        'lblPledgeCampaignID
        '
        Me.lblPledgeCampaignID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblPledgeCampaignID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledgeCampaign1, "PledgeCampaign.PledgeCampaignID", True))
        Me.lblPledgeCampaignID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPledgeCampaignID.Location = New System.Drawing.Point(635, 32)
        Me.lblPledgeCampaignID.Name = "lblPledgeCampaignID"
        Me.lblPledgeCampaignID.Size = New System.Drawing.Size(104, 16)
        Me.lblPledgeCampaignID.TabIndex = 81
        Me.lblPledgeCampaignID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(456, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 16)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Pledge Campaign ID"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddNavigator
        '
        Me.ddNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddNavigator.DataSource = Me.DsPledgeCampaign1
        Me.ddNavigator.DisplayMember = "PledgeCampaign.CampaignName"
        Me.ddNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddNavigator.Location = New System.Drawing.Point(180, 0)
        Me.ddNavigator.MaxDropDownItems = 25
        Me.ddNavigator.Name = "ddNavigator"
        Me.ddNavigator.Size = New System.Drawing.Size(397, 24)
        Me.ddNavigator.TabIndex = 79
        Me.ddNavigator.ValueMember = "PledgeCampaign.PledgeCampaignID"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, -2)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 76
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(60, -2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 78
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(119, -2)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 77
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(699, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 23)
        Me.cmdLast.TabIndex = 75
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(659, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 23)
        Me.cmdNext.TabIndex = 74
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(619, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 23)
        Me.cmdPrevious.TabIndex = 73
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(579, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 23)
        Me.cmdFirst.TabIndex = 72
        Me.cmdFirst.Text = "<<"
        '
        'daPledge
        '
        Me.daPledge.SelectCommand = Me.SqlSelectCommand3
        Me.daPledge.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Pledge", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("PledgeID", "PledgeID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("PledgeLevel", "PledgeLevel"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("PledgeTotal", "PledgeTotal"), New System.Data.Common.DataColumnMapping("PledgeYears", "PledgeYears"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("BillingCycle", "BillingCycle"), New System.Data.Common.DataColumnMapping("Custom1", "Custom1"), New System.Data.Common.DataColumnMapping("Custom2", "Custom2"), New System.Data.Common.DataColumnMapping("Custom3", "Custom3"), New System.Data.Common.DataColumnMapping("Custom4", "Custom4"), New System.Data.Common.DataColumnMapping("Custom5", "Custom5")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'frmPledgeCampaignMain
        '
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.lblPledgeCampaignID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddNavigator)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPledgeCampaignMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pledge Campaigns"
        CType(Me.DsPledgeCampaign1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPledgeCampaignType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgPledges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPledgesAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
