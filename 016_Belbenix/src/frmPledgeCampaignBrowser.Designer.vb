<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPledgeCampaignBrowser
    Inherits Belbenix.WC_WindowsForm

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

    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents txtPledgeName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DsPledgeCampaign1 As Belbenix.dsPledgeCampaign
    Friend WithEvents daPledgeCampaign As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colPledgeCampaignID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeCampaignID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeCampaignID As Xceed.Grid.DataCell
    Friend WithEvents colCampaignName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CampaignName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CampaignName As Xceed.Grid.DataCell
    Friend WithEvents colPledgeCampaignTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PledgeCampaignTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PledgeCampaignTypeID As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1StartDate As Xceed.Grid.DataCell
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EndDate As Xceed.Grid.DataCell
    Friend WithEvents colGoal As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Goal As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Goal As Xceed.Grid.DataCell
    Friend WithEvents colCampaignYear As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CampaignYear As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CampaignYear As Xceed.Grid.DataCell
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents txtPledgeYear As System.Windows.Forms.TextBox
    Friend WithEvents dgPledgeCampaigns As Xceed.Grid.GridControl
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPledgeCampaignBrowser))
        Me.dgPledgeCampaigns = New Xceed.Grid.GridControl()
        Me.colPledgeCampaignID = New Xceed.Grid.DataBoundColumn()
        Me.colCampaignName = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeCampaignTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colGoal = New Xceed.Grid.DataBoundColumn()
        Me.colCampaignYear = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1PledgeCampaignID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CampaignName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeCampaignTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Goal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CampaignYear = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.DsPledgeCampaign1 = New Belbenix.dsPledgeCampaign()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1PledgeCampaignID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CampaignName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeCampaignTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Goal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CampaignYear = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.txtPledgeYear = New System.Windows.Forms.TextBox()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.txtPledgeName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.daPledgeCampaign = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        CType(Me.dgPledgeCampaigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPledgeCampaign1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgPledgeCampaigns
        '
        Me.dgPledgeCampaigns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPledgeCampaigns.Columns.Add(Me.colPledgeCampaignID)
        Me.dgPledgeCampaigns.Columns.Add(Me.colCampaignName)
        Me.dgPledgeCampaigns.Columns.Add(Me.colPledgeCampaignTypeID)
        Me.dgPledgeCampaigns.Columns.Add(Me.colDescr)
        Me.dgPledgeCampaigns.Columns.Add(Me.colStartDate)
        Me.dgPledgeCampaigns.Columns.Add(Me.colEndDate)
        Me.dgPledgeCampaigns.Columns.Add(Me.colGoal)
        Me.dgPledgeCampaigns.Columns.Add(Me.colCampaignYear)
        Me.dgPledgeCampaigns.Columns.Add(Me.colChangedBy)
        Me.dgPledgeCampaigns.Columns.Add(Me.colDateCreated)
        Me.dgPledgeCampaigns.Columns.Add(Me.colDateChanged)
        Me.dgPledgeCampaigns.ContextMenu = Me.ContextMenu1
        Me.dgPledgeCampaigns.DataMember = "PledgeCampaign"
        Me.dgPledgeCampaigns.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPledgeCampaigns.DataSource = Me.DsPledgeCampaign1
        Me.dgPledgeCampaigns.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPledgeCampaigns.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPledgeCampaigns.Location = New System.Drawing.Point(8, 128)
        Me.dgPledgeCampaigns.Name = "dgPledgeCampaigns"
        Me.dgPledgeCampaigns.Size = New System.Drawing.Size(736, 384)
        Me.dgPledgeCampaigns.TabIndex = 0
        '
        'colPledgeCampaignID
        '
        Me.colPledgeCampaignID.Title = "PledgeCampaignID"
        Me.colPledgeCampaignID.VisibleIndex = 7
        Me.colPledgeCampaignID.Width = 157
        Me.colPledgeCampaignID.Initialize("PledgeCampaignID")
        '
        'colCampaignName
        '
        Me.colCampaignName.Title = "CampaignName"
        Me.colCampaignName.VisibleIndex = 0
        Me.colCampaignName.Width = 290
        Me.colCampaignName.Initialize("CampaignName")
        '
        'colPledgeCampaignTypeID
        '
        Me.colPledgeCampaignTypeID.Title = "PledgeCampaignTypeID"
        Me.colPledgeCampaignTypeID.Visible = False
        Me.colPledgeCampaignTypeID.VisibleIndex = 6
        Me.colPledgeCampaignTypeID.Width = 172
        Me.colPledgeCampaignTypeID.Initialize("PledgeCampaignTypeID")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 5
        Me.colDescr.Width = 466
        Me.colDescr.Initialize("Descr")
        '
        'colStartDate
        '
        Me.colStartDate.FormatSpecifier = "d"
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 1
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.FormatSpecifier = "d"
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 2
        Me.colEndDate.Initialize("EndDate")
        '
        'colGoal
        '
        Me.colGoal.FormatSpecifier = "n"
        Me.colGoal.Title = "Goal"
        Me.colGoal.VisibleIndex = 4
        Me.colGoal.Initialize("Goal")
        '
        'colCampaignYear
        '
        Me.colCampaignYear.Title = "Campaign Year"
        Me.colCampaignYear.VisibleIndex = 3
        Me.colCampaignYear.Width = 122
        Me.colCampaignYear.Initialize("CampaignYear")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 8
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 9
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 10
        Me.colDateChanged.Initialize("DateChanged")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeCampaignID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CampaignName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeCampaignTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Goal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CampaignYear)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.celldataRowTemplate1PledgeCampaignID.Initialize("PledgeCampaignID")
        Me.celldataRowTemplate1CampaignName.Initialize("CampaignName")
        Me.celldataRowTemplate1PledgeCampaignTypeID.Initialize("PledgeCampaignTypeID")
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        Me.celldataRowTemplate1Goal.Initialize("Goal")
        Me.celldataRowTemplate1CampaignYear.Initialize("CampaignYear")
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'DsPledgeCampaign1
        '
        Me.DsPledgeCampaign1.DataSetName = "dsPledgeCampaign"
        Me.DsPledgeCampaign1.EnforceConstraints = False
        Me.DsPledgeCampaign1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledgeCampaign1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeCampaignID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CampaignName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeCampaignTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Goal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CampaignYear)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.cellColumnManagerRow1PledgeCampaignID.Initialize("PledgeCampaignID")
        Me.cellColumnManagerRow1CampaignName.Initialize("CampaignName")
        Me.cellColumnManagerRow1PledgeCampaignTypeID.Initialize("PledgeCampaignTypeID")
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        Me.cellColumnManagerRow1Goal.Initialize("Goal")
        Me.cellColumnManagerRow1CampaignYear.Initialize("CampaignYear")
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'txtPledgeYear
        '
        Me.txtPledgeYear.Location = New System.Drawing.Point(456, 64)
        Me.txtPledgeYear.Name = "txtPledgeYear"
        Me.txtPledgeYear.Size = New System.Drawing.Size(100, 22)
        Me.txtPledgeYear.TabIndex = 1
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(8, 104)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(104, 23)
        Me.cmdPreview.TabIndex = 2
        Me.cmdPreview.Text = "Preview"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(120, 104)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(104, 23)
        Me.cmdSelect.TabIndex = 3
        Me.cmdSelect.Text = "Select"
        '
        'txtPledgeName
        '
        Me.txtPledgeName.Location = New System.Drawing.Point(8, 64)
        Me.txtPledgeName.Name = "txtPledgeName"
        Me.txtPledgeName.Size = New System.Drawing.Size(432, 22)
        Me.txtPledgeName.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Select Pledge Campaigns"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Pledge Campaign Name"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(456, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Pledge Year"
        '
        'daPledgeCampaign
        '
        Me.daPledgeCampaign.DeleteCommand = Me.SqlDeleteCommand1
        Me.daPledgeCampaign.InsertCommand = Me.SqlInsertCommand1
        Me.daPledgeCampaign.SelectCommand = Me.SqlSelectCommand2
        Me.daPledgeCampaign.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {
            New System.Data.Common.DataTableMapping("Table", "PledgeCampaign", New System.Data.Common.DataColumnMapping() {
                New System.Data.Common.DataColumnMapping("PledgeCampaignID", "PledgeCampaignID"),
                New System.Data.Common.DataColumnMapping("CampaignName", "CampaignName"),
                New System.Data.Common.DataColumnMapping("PledgeCampaignTypeID", "PledgeCampaignTypeID"),
                New System.Data.Common.DataColumnMapping("Descr", "Descr"),
                New System.Data.Common.DataColumnMapping("StartDate", "StartDate"),
                New System.Data.Common.DataColumnMapping("EndDate", "EndDate"),
                New System.Data.Common.DataColumnMapping("Goal", "Goal"),
                New System.Data.Common.DataColumnMapping("CampaignYear", "CampaignYear"),
                New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"),
                New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"),
                New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daPledgeCampaign.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_CampaignName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_CampaignYear", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignYear", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_Goal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Goal", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignTypeID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@CampaignName", System.Data.SqlDbType.NVarChar, 100, "CampaignName"),
            New System.Data.SqlClient.SqlParameter("@PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, "PledgeCampaignTypeID"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"),
            New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"),
            New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"),
            New System.Data.SqlClient.SqlParameter("@Goal", System.Data.SqlDbType.Float, 8, "Goal"),
            New System.Data.SqlClient.SqlParameter("@CampaignYear", System.Data.SqlDbType.Int, 4, "CampaignYear"),
            New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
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
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@CampaignName", System.Data.SqlDbType.NVarChar, 100, "CampaignName"),
            New System.Data.SqlClient.SqlParameter("@PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, "PledgeCampaignTypeID"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"),
            New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"),
            New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"),
            New System.Data.SqlClient.SqlParameter("@Goal", System.Data.SqlDbType.Float, 8, "Goal"),
            New System.Data.SqlClient.SqlParameter("@CampaignYear", System.Data.SqlDbType.Int, 4, "CampaignYear"),
            New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"),
            New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_CampaignName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_CampaignYear", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CampaignYear", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_Goal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Goal", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignTypeID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@PledgeCampaignID", System.Data.SqlDbType.Int, 4, "PledgeCampaignID")})
        '
        'frmPledgeCampaignBrowser
        '
        Me.ClientSize = New System.Drawing.Size(752, 522)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPledgeName)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.txtPledgeYear)
        Me.Controls.Add(Me.dgPledgeCampaigns)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPledgeCampaignBrowser"
        Me.Text = "Select Pledge Campaigns"
        CType(Me.dgPledgeCampaigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPledgeCampaign1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
