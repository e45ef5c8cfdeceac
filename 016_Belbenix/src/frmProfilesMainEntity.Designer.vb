<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainEntity
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainEntity))
        Me.daEntity = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand39 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.lnkCreateEntity = New System.Windows.Forms.LinkLabel()
        Me.DsEntity1 = New Belbenix.dsEntity()
        Me.grpEntity = New System.Windows.Forms.GroupBox()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtEntityDescr = New System.Windows.Forms.TextBox()
        Me.txtEntityID = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ddEntityAffCode = New System.Windows.Forms.ComboBox()
        Me.txtEntityURL = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ddEntityType = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.dgEntityProfiles = New Xceed.Grid.GridControl()
        Me.dataRowTemplate13 = New Xceed.Grid.DataRow()
        Me.GroupByRow18 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow16 = New Xceed.Grid.ColumnManagerRow()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.lnkEntityLargeCalendarLink = New System.Windows.Forms.LinkLabel()
        Me.lnkEntitySmallCalendarLink = New System.Windows.Forms.LinkLabel()
        Me.mnuEntityProfiles = New System.Windows.Forms.ContextMenu()
        Me.MenuItem51 = New System.Windows.Forms.MenuItem()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        CType(Me.DsEntity1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEntity.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.dgEntityProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.SuspendLayout()
        '
        'daEntity
        '
        Me.daEntity.DeleteCommand = Me.SqlDeleteCommand16
        Me.daEntity.InsertCommand = Me.SqlInsertCommand16
        Me.daEntity.SelectCommand = Me.SqlSelectCommand39
        Me.daEntity.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Entity", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("EntityTypeID", "EntityTypeID"), New System.Data.Common.DataColumnMapping("AffCode", "AffCode"), New System.Data.Common.DataColumnMapping("NationalID", "NationalID"), New System.Data.Common.DataColumnMapping("LogoURL", "LogoURL"), New System.Data.Common.DataColumnMapping("Descr", "Descr")})})
        Me.daEntity.UpdateCommand = Me.SqlUpdateCommand16
        '
        'SqlDeleteCommand16
        '
        Me.SqlDeleteCommand16.CommandText = resources.GetString("SqlDeleteCommand16.CommandText")
        Me.SqlDeleteCommand16.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_EntityTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "EntityTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_EntityTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AffCode", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_NationalID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "NationalID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_NationalID", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NationalID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand16
        '
        Me.SqlInsertCommand16.CommandText = resources.GetString("SqlInsertCommand16.CommandText")
        Me.SqlInsertCommand16.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@EntityTypeID", System.Data.SqlDbType.Int, 0, "EntityTypeID"), New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 0, "AffCode"), New System.Data.SqlClient.SqlParameter("@NationalID", System.Data.SqlDbType.NVarChar, 0, "NationalID"), New System.Data.SqlClient.SqlParameter("@LogoURL", System.Data.SqlDbType.NText, 0, "LogoURL"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr")})
        '
        'SqlSelectCommand39
        '
        Me.SqlSelectCommand39.CommandText = "Select * From Entity"
        '
        'SqlUpdateCommand16
        '
        Me.SqlUpdateCommand16.CommandText = resources.GetString("SqlUpdateCommand16.CommandText")
        Me.SqlUpdateCommand16.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@EntityTypeID", System.Data.SqlDbType.Int, 0, "EntityTypeID"), New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 0, "AffCode"), New System.Data.SqlClient.SqlParameter("@NationalID", System.Data.SqlDbType.NVarChar, 0, "NationalID"), New System.Data.SqlClient.SqlParameter("@LogoURL", System.Data.SqlDbType.NText, 0, "LogoURL"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr"), New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_EntityTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "EntityTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_EntityTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AffCode", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_NationalID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "NationalID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_NationalID", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NationalID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID")})
        '
        'lnkCreateEntity
        '
        Me.lnkCreateEntity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCreateEntity.AutoSize = True
        Me.lnkCreateEntity.Location = New System.Drawing.Point(395, 8)
        Me.lnkCreateEntity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lnkCreateEntity.Name = "lnkCreateEntity"
        Me.lnkCreateEntity.Size = New System.Drawing.Size(134, 13)
        Me.lnkCreateEntity.TabIndex = 6
        Me.lnkCreateEntity.TabStop = True
        Me.lnkCreateEntity.Text = "Make This Profile An Entity"
        '
        'DsEntity1
        '
        Me.DsEntity1.DataSetName = "dsEntity"
        Me.DsEntity1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'grpEntity
        '
        Me.grpEntity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEntity.Controls.Add(Me.TabControl5)
        Me.grpEntity.Location = New System.Drawing.Point(9, 24)
        Me.grpEntity.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpEntity.Name = "grpEntity"
        Me.grpEntity.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpEntity.Size = New System.Drawing.Size(534, 419)
        Me.grpEntity.TabIndex = 5
        Me.grpEntity.TabStop = False
        Me.grpEntity.Text = "Entity Information:"
        '
        'TabControl5
        '
        Me.TabControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl5.Controls.Add(Me.TabPage10)
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Controls.Add(Me.TabPage12)
        Me.TabControl5.Location = New System.Drawing.Point(4, 19)
        Me.TabControl5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(525, 394)
        Me.TabControl5.TabIndex = 11
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.cmdSave)
        Me.TabPage10.Controls.Add(Me.Label63)
        Me.TabPage10.Controls.Add(Me.txtEntityDescr)
        Me.TabPage10.Controls.Add(Me.txtEntityID)
        Me.TabPage10.Controls.Add(Me.Label67)
        Me.TabPage10.Controls.Add(Me.ddEntityAffCode)
        Me.TabPage10.Controls.Add(Me.txtEntityURL)
        Me.TabPage10.Controls.Add(Me.Label64)
        Me.TabPage10.Controls.Add(Me.Label66)
        Me.TabPage10.Controls.Add(Me.ddEntityType)
        Me.TabPage10.Controls.Add(Me.Label65)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage10.Size = New System.Drawing.Size(517, 368)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Entity Details"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(7, 345)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(115, 21)
        Me.cmdSave.TabIndex = 39
        Me.cmdSave.Text = "Save Entity Changes"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 11)
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(47, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "Entity ID"
        '
        'txtEntityDescr
        '
        Me.txtEntityDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEntityDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntity1, "Entity.Descr", True))
        Me.txtEntityDescr.Location = New System.Drawing.Point(7, 145)
        Me.txtEntityDescr.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtEntityDescr.Multiline = True
        Me.txtEntityDescr.Name = "txtEntityDescr"
        Me.txtEntityDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEntityDescr.Size = New System.Drawing.Size(509, 198)
        Me.txtEntityDescr.TabIndex = 10
        '
        'txtEntityID
        '
        Me.txtEntityID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntity1, "Entity.EntityID", True))
        Me.txtEntityID.Location = New System.Drawing.Point(7, 28)
        Me.txtEntityID.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtEntityID.Name = "txtEntityID"
        Me.txtEntityID.ReadOnly = True
        Me.txtEntityID.Size = New System.Drawing.Size(76, 20)
        Me.txtEntityID.TabIndex = 2
        Me.txtEntityID.Text = "0"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(4, 129)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(89, 13)
        Me.Label67.TabIndex = 9
        Me.Label67.Text = "Entity Description"
        '
        'ddEntityAffCode
        '
        Me.ddEntityAffCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntity1, "Entity.AffCode", True))
        Me.ddEntityAffCode.FormattingEnabled = True
        Me.ddEntityAffCode.Location = New System.Drawing.Point(86, 28)
        Me.ddEntityAffCode.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ddEntityAffCode.Name = "ddEntityAffCode"
        Me.ddEntityAffCode.Size = New System.Drawing.Size(299, 21)
        Me.ddEntityAffCode.TabIndex = 3
        '
        'txtEntityURL
        '
        Me.txtEntityURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEntityURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntity1, "Entity.LogoURL", True))
        Me.txtEntityURL.Location = New System.Drawing.Point(7, 106)
        Me.txtEntityURL.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtEntityURL.Name = "txtEntityURL"
        Me.txtEntityURL.Size = New System.Drawing.Size(509, 20)
        Me.txtEntityURL.TabIndex = 8
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(86, 12)
        Me.Label64.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(293, 13)
        Me.Label64.TabIndex = 4
        Me.Label64.Text = "Affiliation Code (to assign to profiles who belong to this entity)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(4, 90)
        Me.Label66.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 13)
        Me.Label66.TabIndex = 7
        Me.Label66.Text = "Logo URL"
        '
        'ddEntityType
        '
        Me.ddEntityType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntity1, "Entity.EntityTypeID", True))
        Me.ddEntityType.FormattingEnabled = True
        Me.ddEntityType.Location = New System.Drawing.Point(7, 67)
        Me.ddEntityType.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ddEntityType.Name = "ddEntityType"
        Me.ddEntityType.Size = New System.Drawing.Size(378, 21)
        Me.ddEntityType.TabIndex = 5
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 51)
        Me.Label65.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 13)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "Entity Type"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label68)
        Me.TabPage11.Controls.Add(Me.dgEntityProfiles)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage11.Size = New System.Drawing.Size(517, 368)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Entity Related Profiles"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(2, 12)
        Me.Label68.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(193, 14)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "ENTITY RELATED PROFILES"
        '
        'dgEntityProfiles
        '
        Me.dgEntityProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntityProfiles.DataRowTemplate = Me.dataRowTemplate13
        Me.dgEntityProfiles.FixedHeaderRows.Add(Me.GroupByRow18)
        Me.dgEntityProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow16)
        Me.dgEntityProfiles.Location = New System.Drawing.Point(4, 28)
        Me.dgEntityProfiles.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgEntityProfiles.Name = "dgEntityProfiles"
        Me.dgEntityProfiles.ReadOnly = True
        Me.dgEntityProfiles.Size = New System.Drawing.Size(510, 336)
        Me.dgEntityProfiles.TabIndex = 0
        '
        'dataRowTemplate13
        '
        '
        'GroupByRow18
        '
        Me.GroupByRow18.BackColor = System.Drawing.SystemColors.Control
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.lnkEntityLargeCalendarLink)
        Me.TabPage12.Controls.Add(Me.lnkEntitySmallCalendarLink)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(517, 368)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Entity Web Links"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'lnkEntityLargeCalendarLink
        '
        Me.lnkEntityLargeCalendarLink.AutoSize = True
        Me.lnkEntityLargeCalendarLink.Location = New System.Drawing.Point(15, 37)
        Me.lnkEntityLargeCalendarLink.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lnkEntityLargeCalendarLink.Name = "lnkEntityLargeCalendarLink"
        Me.lnkEntityLargeCalendarLink.Size = New System.Drawing.Size(115, 13)
        Me.lnkEntityLargeCalendarLink.TabIndex = 1
        Me.lnkEntityLargeCalendarLink.TabStop = True
        Me.lnkEntityLargeCalendarLink.Text = "Events Calendar Large"
        '
        'lnkEntitySmallCalendarLink
        '
        Me.lnkEntitySmallCalendarLink.AutoSize = True
        Me.lnkEntitySmallCalendarLink.Location = New System.Drawing.Point(15, 12)
        Me.lnkEntitySmallCalendarLink.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lnkEntitySmallCalendarLink.Name = "lnkEntitySmallCalendarLink"
        Me.lnkEntitySmallCalendarLink.Size = New System.Drawing.Size(113, 13)
        Me.lnkEntitySmallCalendarLink.TabIndex = 0
        Me.lnkEntitySmallCalendarLink.TabStop = True
        Me.lnkEntitySmallCalendarLink.Text = "Events Calendar Small"
        '
        'mnuEntityProfiles
        '
        Me.mnuEntityProfiles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem51})
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 0
        Me.MenuItem51.Text = "View Selected Profile(s)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 8)
        Me.Label62.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(57, 14)
        Me.Label62.TabIndex = 4
        Me.Label62.Text = "ENTITY"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'frmProfilesMainEntity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 447)
        Me.Controls.Add(Me.lnkCreateEntity)
        Me.Controls.Add(Me.grpEntity)
        Me.Controls.Add(Me.Label62)
        Me.Name = "frmProfilesMainEntity"
        Me.Text = "frmProfilesMainEntity"
        CType(Me.DsEntity1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEntity.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.dgEntityProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents daEntity As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand39 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand16 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lnkCreateEntity As System.Windows.Forms.LinkLabel
    Friend WithEvents DsEntity1 As Belbenix.dsEntity
    Friend WithEvents grpEntity As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtEntityDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtEntityID As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents ddEntityAffCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtEntityURL As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents ddEntityType As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents dgEntityProfiles As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate13 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow18 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow16 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents lnkEntityLargeCalendarLink As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEntitySmallCalendarLink As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuEntityProfiles As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
