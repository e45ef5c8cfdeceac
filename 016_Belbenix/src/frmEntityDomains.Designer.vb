<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntityDomains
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddPathFromRootToEntityPagesFolder = New System.Windows.Forms.ComboBox()
        Me.DsEntityDomains1 = New Belbenix.dsEntityDomains()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddEntity = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoNew = New System.Windows.Forms.RadioButton()
        Me.rdoEdit = New System.Windows.Forms.RadioButton()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEntityDomainID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ddDomainType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRedirectToDomain = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkAdvancedCMS = New System.Windows.Forms.CheckBox()
        Me.dgEntityDomains = New Xceed.Grid.GridControl()
        Me.colEntityDomainID = New Xceed.Grid.DataBoundColumn()
        Me.colEntityID = New Xceed.Grid.DataBoundColumn()
        Me.colDomain = New Xceed.Grid.DataBoundColumn()
        Me.colPathFromRootToEntityPagesFolder = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colRedirectToDomain = New Xceed.Grid.DataBoundColumn()
        Me.colDomainTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colAdvancedCMS = New Xceed.Grid.DataBoundColumn()
        Me.colSettingBatch = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1EntityDomainID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EntityID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Domain = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PathFromRootToEntityPagesFolder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RedirectToDomain = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DomainTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdvancedCMS = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SettingBatch = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1EntityDomainID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EntityID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Domain = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PathFromRootToEntityPagesFolder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RedirectToDomain = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DomainTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdvancedCMS = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SettingBatch = New Xceed.Grid.ColumnManagerCell()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddSettingBatch = New System.Windows.Forms.ComboBox()
        CType(Me.DsEntityDomains1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgEntityDomains, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(299, 14)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Path from website root to ""virtual root"" folder:"
        '
        'ddPathFromRootToEntityPagesFolder
        '
        Me.ddPathFromRootToEntityPagesFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddPathFromRootToEntityPagesFolder.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.PathFromRootToEntityPagesFolder", True))
        Me.ddPathFromRootToEntityPagesFolder.FormattingEnabled = True
        Me.ddPathFromRootToEntityPagesFolder.Location = New System.Drawing.Point(338, 140)
        Me.ddPathFromRootToEntityPagesFolder.Name = "ddPathFromRootToEntityPagesFolder"
        Me.ddPathFromRootToEntityPagesFolder.Size = New System.Drawing.Size(332, 22)
        Me.ddPathFromRootToEntityPagesFolder.TabIndex = 16
        '
        'DsEntityDomains1
        '
        Me.DsEntityDomains1.DataSetName = "dsEntityDomains"
        Me.DsEntityDomains1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 14)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Domain:"
        '
        'txtDomain
        '
        Me.txtDomain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.Domain", True))
        Me.txtDomain.Location = New System.Drawing.Point(338, 112)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(332, 22)
        Me.txtDomain.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 14)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Associated Entity (if any):"
        '
        'ddEntity
        '
        Me.ddEntity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddEntity.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.EntityID", True))
        Me.ddEntity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddEntity.FormattingEnabled = True
        Me.ddEntity.Location = New System.Drawing.Point(338, 196)
        Me.ddEntity.Name = "ddEntity"
        Me.ddEntity.Size = New System.Drawing.Size(332, 22)
        Me.ddEntity.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoNew)
        Me.GroupBox1.Controls.Add(Me.rdoEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(222, 40)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'rdoNew
        '
        Me.rdoNew.AutoSize = True
        Me.rdoNew.Location = New System.Drawing.Point(114, 13)
        Me.rdoNew.Name = "rdoNew"
        Me.rdoNew.Size = New System.Drawing.Size(100, 18)
        Me.rdoNew.TabIndex = 1
        Me.rdoNew.TabStop = True
        Me.rdoNew.Text = "Create New"
        Me.rdoNew.UseVisualStyleBackColor = True
        '
        'rdoEdit
        '
        Me.rdoEdit.AutoSize = True
        Me.rdoEdit.Location = New System.Drawing.Point(6, 13)
        Me.rdoEdit.Name = "rdoEdit"
        Me.rdoEdit.Size = New System.Drawing.Size(102, 18)
        Me.rdoEdit.TabIndex = 0
        Me.rdoEdit.TabStop = True
        Me.rdoEdit.Text = "Edit Existing"
        Me.rdoEdit.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(587, 273)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(79, 23)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 18)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Domain Management"
        '
        'txtEntityDomainID
        '
        Me.txtEntityDomainID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEntityDomainID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.EntityDomainID", True))
        Me.txtEntityDomainID.Location = New System.Drawing.Point(595, 51)
        Me.txtEntityDomainID.Name = "txtEntityDomainID"
        Me.txtEntityDomainID.ReadOnly = True
        Me.txtEntityDomainID.Size = New System.Drawing.Size(75, 22)
        Me.txtEntityDomainID.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(598, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 14)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Domain ID"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete Entity Domain"
        '
        'ddDomainType
        '
        Me.ddDomainType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddDomainType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.DomainTypeID", True))
        Me.ddDomainType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDomainType.FormattingEnabled = True
        Me.ddDomainType.Location = New System.Drawing.Point(338, 84)
        Me.ddDomainType.Name = "ddDomainType"
        Me.ddDomainType.Size = New System.Drawing.Size(332, 22)
        Me.ddDomainType.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 14)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Domain Type:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 14)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Domain to redirect to:"
        '
        'txtRedirectToDomain
        '
        Me.txtRedirectToDomain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRedirectToDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.RedirectToDomain", True))
        Me.txtRedirectToDomain.Location = New System.Drawing.Point(338, 168)
        Me.txtRedirectToDomain.Name = "txtRedirectToDomain"
        Me.txtRedirectToDomain.Size = New System.Drawing.Size(332, 22)
        Me.txtRedirectToDomain.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 283)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 14)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Select a domain:"
        '
        'chkAdvancedCMS
        '
        Me.chkAdvancedCMS.AutoSize = True
        Me.chkAdvancedCMS.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsEntityDomains1, "EntityDomains.AdvancedCMS", True))
        Me.chkAdvancedCMS.Location = New System.Drawing.Point(18, 253)
        Me.chkAdvancedCMS.Name = "chkAdvancedCMS"
        Me.chkAdvancedCMS.Size = New System.Drawing.Size(118, 18)
        Me.chkAdvancedCMS.TabIndex = 28
        Me.chkAdvancedCMS.Text = "Advanced CMS"
        Me.chkAdvancedCMS.UseVisualStyleBackColor = True
        '
        'dgEntityDomains
        '
        Me.dgEntityDomains.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntityDomains.Columns.Add(Me.colEntityDomainID)
        Me.dgEntityDomains.Columns.Add(Me.colEntityID)
        Me.dgEntityDomains.Columns.Add(Me.colDomain)
        Me.dgEntityDomains.Columns.Add(Me.colPathFromRootToEntityPagesFolder)
        Me.dgEntityDomains.Columns.Add(Me.colReportName)
        Me.dgEntityDomains.Columns.Add(Me.colRedirectToDomain)
        Me.dgEntityDomains.Columns.Add(Me.colDomainTypeID)
        Me.dgEntityDomains.Columns.Add(Me.colAdvancedCMS)
        Me.dgEntityDomains.Columns.Add(Me.colSettingBatch)
        Me.dgEntityDomains.DataMember = "EntityDomains"
        Me.dgEntityDomains.DataRowTemplate = Me.dataRowTemplate1
        Me.dgEntityDomains.DataSource = Me.DsEntityDomains1
        Me.dgEntityDomains.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgEntityDomains.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgEntityDomains.Location = New System.Drawing.Point(12, 300)
        Me.dgEntityDomains.Name = "dgEntityDomains"
        Me.dgEntityDomains.ReadOnly = True
        Me.dgEntityDomains.Size = New System.Drawing.Size(654, 270)
        Me.dgEntityDomains.TabIndex = 0
        '
        'colEntityDomainID
        '
        Me.colEntityDomainID.Title = "EntityDomainID"
        Me.colEntityDomainID.VisibleIndex = 0
        Me.colEntityDomainID.Initialize("EntityDomainID")
        '
        'colEntityID
        '
        Me.colEntityID.Title = "EntityID"
        Me.colEntityID.VisibleIndex = 1
        Me.colEntityID.Initialize("EntityID")
        '
        'colDomain
        '
        Me.colDomain.Title = "Domain"
        Me.colDomain.VisibleIndex = 2
        Me.colDomain.Initialize("Domain")
        '
        'colPathFromRootToEntityPagesFolder
        '
        Me.colPathFromRootToEntityPagesFolder.Title = "PathFromRootToEntityPagesFolder"
        Me.colPathFromRootToEntityPagesFolder.VisibleIndex = 3
        Me.colPathFromRootToEntityPagesFolder.Initialize("PathFromRootToEntityPagesFolder")
        '
        'colReportName
        '
        Me.colReportName.Title = "ReportName"
        Me.colReportName.VisibleIndex = 4
        Me.colReportName.Initialize("ReportName")
        '
        'colRedirectToDomain
        '
        Me.colRedirectToDomain.Title = "RedirectToDomain"
        Me.colRedirectToDomain.VisibleIndex = 5
        Me.colRedirectToDomain.Initialize("RedirectToDomain")
        '
        'colDomainTypeID
        '
        Me.colDomainTypeID.Title = "DomainTypeID"
        Me.colDomainTypeID.VisibleIndex = 6
        Me.colDomainTypeID.Initialize("DomainTypeID")
        '
        'colAdvancedCMS
        '
        Me.colAdvancedCMS.Title = "AdvancedCMS"
        Me.colAdvancedCMS.Visible = False
        Me.colAdvancedCMS.VisibleIndex = 7
        Me.colAdvancedCMS.Initialize("AdvancedCMS")
        '
        'colSettingBatch
        '
        Me.colSettingBatch.Title = "SettingBatch"
        Me.colSettingBatch.VisibleIndex = 8
        Me.colSettingBatch.Initialize("SettingBatch")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EntityDomainID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EntityID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Domain)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PathFromRootToEntityPagesFolder)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RedirectToDomain)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DomainTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdvancedCMS)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SettingBatch)
        '
        'celldataRowTemplate1EntityDomainID
        '
        Me.celldataRowTemplate1EntityDomainID.Initialize("EntityDomainID")
        '
        'celldataRowTemplate1EntityID
        '
        Me.celldataRowTemplate1EntityID.Initialize("EntityID")
        '
        'celldataRowTemplate1Domain
        '
        Me.celldataRowTemplate1Domain.Initialize("Domain")
        '
        'celldataRowTemplate1PathFromRootToEntityPagesFolder
        '
        Me.celldataRowTemplate1PathFromRootToEntityPagesFolder.Initialize("PathFromRootToEntityPagesFolder")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1RedirectToDomain
        '
        Me.celldataRowTemplate1RedirectToDomain.Initialize("RedirectToDomain")
        '
        'celldataRowTemplate1DomainTypeID
        '
        Me.celldataRowTemplate1DomainTypeID.Initialize("DomainTypeID")
        '
        'celldataRowTemplate1AdvancedCMS
        '
        Me.celldataRowTemplate1AdvancedCMS.Initialize("AdvancedCMS")
        '
        'celldataRowTemplate1SettingBatch
        '
        Me.celldataRowTemplate1SettingBatch.Initialize("SettingBatch")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EntityDomainID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EntityID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Domain)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PathFromRootToEntityPagesFolder)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RedirectToDomain)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DomainTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdvancedCMS)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SettingBatch)
        '
        'cellColumnManagerRow1EntityDomainID
        '
        Me.cellColumnManagerRow1EntityDomainID.Initialize("EntityDomainID")
        '
        'cellColumnManagerRow1EntityID
        '
        Me.cellColumnManagerRow1EntityID.Initialize("EntityID")
        '
        'cellColumnManagerRow1Domain
        '
        Me.cellColumnManagerRow1Domain.Initialize("Domain")
        '
        'cellColumnManagerRow1PathFromRootToEntityPagesFolder
        '
        Me.cellColumnManagerRow1PathFromRootToEntityPagesFolder.Initialize("PathFromRootToEntityPagesFolder")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1RedirectToDomain
        '
        Me.cellColumnManagerRow1RedirectToDomain.Initialize("RedirectToDomain")
        '
        'cellColumnManagerRow1DomainTypeID
        '
        Me.cellColumnManagerRow1DomainTypeID.Initialize("DomainTypeID")
        '
        'cellColumnManagerRow1AdvancedCMS
        '
        Me.cellColumnManagerRow1AdvancedCMS.Initialize("AdvancedCMS")
        '
        'cellColumnManagerRow1SettingBatch
        '
        Me.cellColumnManagerRow1SettingBatch.Initialize("SettingBatch")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 14)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Setting Batch (if any):"
        '
        'ddSettingBatch
        '
        Me.ddSettingBatch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddSettingBatch.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.SettingBatch", True))
        Me.ddSettingBatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSettingBatch.FormattingEnabled = True
        Me.ddSettingBatch.Location = New System.Drawing.Point(338, 224)
        Me.ddSettingBatch.Name = "ddSettingBatch"
        Me.ddSettingBatch.Size = New System.Drawing.Size(332, 22)
        Me.ddSettingBatch.TabIndex = 30
        '
        'frmEntityDomains
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 582)
        Me.Controls.Add(Me.ddSettingBatch)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chkAdvancedCMS)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtRedirectToDomain)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddDomainType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEntityDomainID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddPathFromRootToEntityPagesFolder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddEntity)
        Me.Controls.Add(Me.dgEntityDomains)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmEntityDomains"
        Me.Text = "Domain Management"
        CType(Me.DsEntityDomains1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgEntityDomains, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgEntityDomains As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddPathFromRootToEntityPagesFolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddEntity As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNew As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEdit As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEntityDomainID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DsEntityDomains1 As Belbenix.dsEntityDomains
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents celldataRowTemplate1EntityDomainID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EntityID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Domain As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PathFromRootToEntityPagesFolder As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReportName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1EntityDomainID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EntityID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Domain As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PathFromRootToEntityPagesFolder As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddDomainType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRedirectToDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents celldataRowTemplate1RedirectToDomain As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RedirectToDomain As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DomainTypeID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DomainTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkAdvancedCMS As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddSettingBatch As System.Windows.Forms.ComboBox
    Friend WithEvents colEntityDomainID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEntityID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDomain As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPathFromRootToEntityPagesFolder As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRedirectToDomain As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDomainTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdvancedCMS As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1AdvancedCMS As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AdvancedCMS As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colSettingBatch As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1SettingBatch As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1SettingBatch As Xceed.Grid.ColumnManagerCell
End Class
