<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainMemberActivity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainMemberActivity))
        Me.DsMemberActivity1 = New Belbenix.dsMemberActivity()
        Me.mnuMemberActivity = New System.Windows.Forms.ContextMenu()
        Me.MenuItem52 = New System.Windows.Forms.MenuItem()
        Me.MenuItem53 = New System.Windows.Forms.MenuItem()
        Me.MenuItem54 = New System.Windows.Forms.MenuItem()
        Me.MenuItem55 = New System.Windows.Forms.MenuItem()
        Me.MenuItem56 = New System.Windows.Forms.MenuItem()
        Me.cmdRefreshActivity = New System.Windows.Forms.Button()
        Me.daMemberActivity = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand20 = New System.Data.SqlClient.SqlCommand()
        Me.chkShowInactiveActivityRecords = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.dgMemberActivity = New Xceed.Grid.GridControl()
        Me.colActivityID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colActivityTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colActivityType = New Xceed.Grid.DataBoundColumn()
        Me.colActivityDate = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colEntityID = New Xceed.Grid.DataBoundColumn()
        Me.colExternalID = New Xceed.Grid.DataBoundColumn()
        Me.colPrimaryEntity = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colProspect = New Xceed.Grid.DataBoundColumn()
        Me.colSource = New Xceed.Grid.DataBoundColumn()
        Me.colStatus = New Xceed.Grid.DataBoundColumn()
        Me.colMemberSince = New Xceed.Grid.DataBoundColumn()
        Me.colActivityStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colActivityEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colActivityType1 = New Xceed.Grid.DataBoundColumn()
        Me.colEntityName = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colActivityValue = New Xceed.Grid.DataBoundColumn()
        Me.DataRow5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate14ActivityID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14EntityID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ExternalID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14PrimaryEntity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Prospect = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Source = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14MemberSince = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityStartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityEndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14EntityName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate14ActivityValue = New Xceed.Grid.DataCell()
        Me.GroupByRow5 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow17ActivityID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17EntityID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ExternalID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17PrimaryEntity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Prospect = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Source = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17MemberSince = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityStartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityEndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17EntityName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow17ActivityValue = New Xceed.Grid.ColumnManagerCell()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdExcelMembershipActivity = New System.Windows.Forms.Button()
        CType(Me.DsMemberActivity1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMemberActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsMemberActivity1
        '
        Me.DsMemberActivity1.DataSetName = "dsMemberActivity"
        Me.DsMemberActivity1.EnforceConstraints = False
        Me.DsMemberActivity1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsMemberActivity1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'mnuMemberActivity
        '
        Me.mnuMemberActivity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem52, Me.MenuItem53, Me.MenuItem54, Me.MenuItem55, Me.MenuItem56})
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 0
        Me.MenuItem52.Text = "New Activity"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 1
        Me.MenuItem53.Text = "Edit Activity"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 2
        Me.MenuItem54.Text = "Delete Selected Activity"
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 3
        Me.MenuItem55.Text = "-"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 4
        Me.MenuItem56.Text = "Set Selected Activity Records as Inactive"
        '
        'cmdRefreshActivity
        '
        Me.cmdRefreshActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefreshActivity.Location = New System.Drawing.Point(422, 19)
        Me.cmdRefreshActivity.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdRefreshActivity.Name = "cmdRefreshActivity"
        Me.cmdRefreshActivity.Size = New System.Drawing.Size(56, 21)
        Me.cmdRefreshActivity.TabIndex = 47
        Me.cmdRefreshActivity.Text = "Refresh"
        Me.cmdRefreshActivity.UseVisualStyleBackColor = True
        '
        'daMemberActivity
        '
        Me.daMemberActivity.SelectCommand = Me.SqlSelectCommand20
        Me.daMemberActivity.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "MemberActivity", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ActivityID", "ActivityID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ActivityTypeID", "ActivityTypeID"), New System.Data.Common.DataColumnMapping("ActivityDate", "ActivityDate"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("ExternalID", "ExternalID"), New System.Data.Common.DataColumnMapping("PrimaryEntity", "PrimaryEntity"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("Prospect", "Prospect"), New System.Data.Common.DataColumnMapping("Source", "Source"), New System.Data.Common.DataColumnMapping("Status", "Status"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("ActivityStartDate", "ActivityStartDate"), New System.Data.Common.DataColumnMapping("ActivityEndDate", "ActivityEndDate"), New System.Data.Common.DataColumnMapping("ActivityType", "ActivityType")})})
        '
        'SqlSelectCommand20
        '
        Me.SqlSelectCommand20.CommandText = resources.GetString("SqlSelectCommand20.CommandText")
        '
        'chkShowInactiveActivityRecords
        '
        Me.chkShowInactiveActivityRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowInactiveActivityRecords.AutoSize = True
        Me.chkShowInactiveActivityRecords.Location = New System.Drawing.Point(244, 22)
        Me.chkShowInactiveActivityRecords.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkShowInactiveActivityRecords.Name = "chkShowInactiveActivityRecords"
        Me.chkShowInactiveActivityRecords.Size = New System.Drawing.Size(174, 17)
        Me.chkShowInactiveActivityRecords.TabIndex = 46
        Me.chkShowInactiveActivityRecords.Text = "Show Inactive Activity Records"
        Me.chkShowInactiveActivityRecords.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 30)
        Me.Label69.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(201, 13)
        Me.Label69.TabIndex = 45
        Me.Label69.Text = "(RIGHT CLICK TO ADD/EDIT/DELETE)"
        '
        'dgMemberActivity
        '
        Me.dgMemberActivity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMemberActivity.Columns.Add(Me.colActivityID)
        Me.dgMemberActivity.Columns.Add(Me.colProfileID)
        Me.dgMemberActivity.Columns.Add(Me.colActivityTypeID)
        Me.dgMemberActivity.Columns.Add(Me.colActivityType)
        Me.dgMemberActivity.Columns.Add(Me.colActivityDate)
        Me.dgMemberActivity.Columns.Add(Me.colDescr)
        Me.dgMemberActivity.Columns.Add(Me.colDateCreated)
        Me.dgMemberActivity.Columns.Add(Me.colDateChanged)
        Me.dgMemberActivity.Columns.Add(Me.colChangedBy)
        Me.dgMemberActivity.Columns.Add(Me.colExpr1)
        Me.dgMemberActivity.Columns.Add(Me.colEntityID)
        Me.dgMemberActivity.Columns.Add(Me.colExternalID)
        Me.dgMemberActivity.Columns.Add(Me.colPrimaryEntity)
        Me.dgMemberActivity.Columns.Add(Me.colMember)
        Me.dgMemberActivity.Columns.Add(Me.colProspect)
        Me.dgMemberActivity.Columns.Add(Me.colSource)
        Me.dgMemberActivity.Columns.Add(Me.colStatus)
        Me.dgMemberActivity.Columns.Add(Me.colMemberSince)
        Me.dgMemberActivity.Columns.Add(Me.colActivityStartDate)
        Me.dgMemberActivity.Columns.Add(Me.colActivityEndDate)
        Me.dgMemberActivity.Columns.Add(Me.colActivityType1)
        Me.dgMemberActivity.Columns.Add(Me.colEntityName)
        Me.dgMemberActivity.Columns.Add(Me.colInactive)
        Me.dgMemberActivity.Columns.Add(Me.colDateInactive)
        Me.dgMemberActivity.Columns.Add(Me.colActivityValue)
        Me.dgMemberActivity.DataMember = "MemberActivity"
        Me.dgMemberActivity.DataRowTemplate = Me.DataRow5
        Me.dgMemberActivity.DataSource = Me.DsMemberActivity1
        Me.dgMemberActivity.FixedHeaderRows.Add(Me.GroupByRow5)
        Me.dgMemberActivity.FixedHeaderRows.Add(Me.ColumnManagerRow5)
        Me.dgMemberActivity.Location = New System.Drawing.Point(2, 44)
        Me.dgMemberActivity.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgMemberActivity.Name = "dgMemberActivity"
        Me.dgMemberActivity.ReadOnly = True
        Me.dgMemberActivity.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgMemberActivity.Size = New System.Drawing.Size(496, 345)
        Me.dgMemberActivity.TabIndex = 44
        '
        'colActivityID
        '
        Me.colActivityID.Title = "ActivityID"
        Me.colActivityID.VisibleIndex = 3
        Me.colActivityID.Initialize("ActivityID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 4
        Me.colProfileID.Initialize("ProfileID")
        '
        'colActivityTypeID
        '
        Me.colActivityTypeID.Title = "Activity Type ID"
        Me.colActivityTypeID.VisibleIndex = 5
        Me.colActivityTypeID.Initialize("ActivityTypeID")
        '
        'colActivityType
        '
        Me.colActivityType.Title = "Activity Type"
        Me.colActivityType.VisibleIndex = 1
        Me.colActivityType.Width = 166
        Me.colActivityType.Initialize("ActivityType")
        '
        'colActivityDate
        '
        Me.colActivityDate.FormatSpecifier = "d"
        Me.colActivityDate.Title = "Activity Date"
        Me.colActivityDate.VisibleIndex = 0
        Me.colActivityDate.Initialize("ActivityDate")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 2
        Me.colDescr.Width = 401
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 6
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 7
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 8
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colExpr1
        '
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.Visible = False
        Me.colExpr1.VisibleIndex = 9
        Me.colExpr1.Initialize("Expr1")
        '
        'colEntityID
        '
        Me.colEntityID.Title = "EntityID"
        Me.colEntityID.VisibleIndex = 11
        Me.colEntityID.Initialize("EntityID")
        '
        'colExternalID
        '
        Me.colExternalID.Title = "External ID"
        Me.colExternalID.VisibleIndex = 12
        Me.colExternalID.Initialize("ExternalID")
        '
        'colPrimaryEntity
        '
        Me.colPrimaryEntity.Title = "Primary Entity"
        Me.colPrimaryEntity.VisibleIndex = 13
        Me.colPrimaryEntity.Initialize("PrimaryEntity")
        '
        'colMember
        '
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 14
        Me.colMember.Initialize("Member")
        '
        'colProspect
        '
        Me.colProspect.Title = "Prospect"
        Me.colProspect.VisibleIndex = 15
        Me.colProspect.Initialize("Prospect")
        '
        'colSource
        '
        Me.colSource.Title = "Source"
        Me.colSource.VisibleIndex = 16
        Me.colSource.Width = 219
        Me.colSource.Initialize("Source")
        '
        'colStatus
        '
        Me.colStatus.Title = "Status"
        Me.colStatus.VisibleIndex = 17
        Me.colStatus.Width = 209
        Me.colStatus.Initialize("Status")
        '
        'colMemberSince
        '
        Me.colMemberSince.Title = "Member Since"
        Me.colMemberSince.VisibleIndex = 18
        Me.colMemberSince.Initialize("MemberSince")
        '
        'colActivityStartDate
        '
        Me.colActivityStartDate.FormatSpecifier = "d"
        Me.colActivityStartDate.Title = "Activity Start Date"
        Me.colActivityStartDate.VisibleIndex = 19
        Me.colActivityStartDate.Width = 183
        Me.colActivityStartDate.Initialize("ActivityStartDate")
        '
        'colActivityEndDate
        '
        Me.colActivityEndDate.FormatSpecifier = "d"
        Me.colActivityEndDate.Title = "Activity End Date"
        Me.colActivityEndDate.VisibleIndex = 20
        Me.colActivityEndDate.Width = 173
        Me.colActivityEndDate.Initialize("ActivityEndDate")
        '
        'colActivityType1
        '
        Me.colActivityType1.Title = "ActivityType1"
        Me.colActivityType1.Visible = False
        Me.colActivityType1.VisibleIndex = 21
        Me.colActivityType1.Initialize("ActivityType1")
        '
        'colEntityName
        '
        Me.colEntityName.Title = "Entity Name"
        Me.colEntityName.VisibleIndex = 10
        Me.colEntityName.Width = 277
        Me.colEntityName.Initialize("EntityName")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 22
        Me.colInactive.Initialize("Inactive")
        '
        'colDateInactive
        '
        Me.colDateInactive.FormatSpecifier = "d"
        Me.colDateInactive.Title = "DateInactive"
        Me.colDateInactive.VisibleIndex = 23
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colActivityValue
        '
        Me.colActivityValue.Title = "Activity Value"
        Me.colActivityValue.VisibleIndex = 24
        Me.colActivityValue.Width = 266
        Me.colActivityValue.Initialize("ActivityValue")
        '
        'DataRow5
        '
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityID)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ProfileID)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityTypeID)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityType)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityDate)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Descr)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14DateCreated)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14DateChanged)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ChangedBy)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Expr1)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14EntityID)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ExternalID)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14PrimaryEntity)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Member)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Prospect)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Source)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Status)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14MemberSince)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityStartDate)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityEndDate)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityType1)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14EntityName)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14Inactive)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14DateInactive)
        Me.DataRow5.Cells.Add(Me.celldataRowTemplate14ActivityValue)
        '
        'celldataRowTemplate14ActivityID
        '
        Me.celldataRowTemplate14ActivityID.Initialize("ActivityID")
        '
        'celldataRowTemplate14ProfileID
        '
        Me.celldataRowTemplate14ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate14ActivityTypeID
        '
        Me.celldataRowTemplate14ActivityTypeID.Initialize("ActivityTypeID")
        '
        'celldataRowTemplate14ActivityType
        '
        Me.celldataRowTemplate14ActivityType.Initialize("ActivityType")
        '
        'celldataRowTemplate14ActivityDate
        '
        Me.celldataRowTemplate14ActivityDate.Initialize("ActivityDate")
        '
        'celldataRowTemplate14Descr
        '
        Me.celldataRowTemplate14Descr.Initialize("Descr")
        '
        'celldataRowTemplate14DateCreated
        '
        Me.celldataRowTemplate14DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate14DateChanged
        '
        Me.celldataRowTemplate14DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate14ChangedBy
        '
        Me.celldataRowTemplate14ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate14Expr1
        '
        Me.celldataRowTemplate14Expr1.Initialize("Expr1")
        '
        'celldataRowTemplate14EntityID
        '
        Me.celldataRowTemplate14EntityID.Initialize("EntityID")
        '
        'celldataRowTemplate14ExternalID
        '
        Me.celldataRowTemplate14ExternalID.Initialize("ExternalID")
        '
        'celldataRowTemplate14PrimaryEntity
        '
        Me.celldataRowTemplate14PrimaryEntity.Initialize("PrimaryEntity")
        '
        'celldataRowTemplate14Member
        '
        Me.celldataRowTemplate14Member.Initialize("Member")
        '
        'celldataRowTemplate14Prospect
        '
        Me.celldataRowTemplate14Prospect.Initialize("Prospect")
        '
        'celldataRowTemplate14Source
        '
        Me.celldataRowTemplate14Source.Initialize("Source")
        '
        'celldataRowTemplate14Status
        '
        Me.celldataRowTemplate14Status.Initialize("Status")
        '
        'celldataRowTemplate14MemberSince
        '
        Me.celldataRowTemplate14MemberSince.Initialize("MemberSince")
        '
        'celldataRowTemplate14ActivityStartDate
        '
        Me.celldataRowTemplate14ActivityStartDate.Initialize("ActivityStartDate")
        '
        'celldataRowTemplate14ActivityEndDate
        '
        Me.celldataRowTemplate14ActivityEndDate.Initialize("ActivityEndDate")
        '
        'celldataRowTemplate14ActivityType1
        '
        Me.celldataRowTemplate14ActivityType1.Initialize("ActivityType1")
        '
        'celldataRowTemplate14EntityName
        '
        Me.celldataRowTemplate14EntityName.Initialize("EntityName")
        '
        'celldataRowTemplate14Inactive
        '
        Me.celldataRowTemplate14Inactive.Initialize("Inactive")
        '
        'celldataRowTemplate14DateInactive
        '
        Me.celldataRowTemplate14DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate14ActivityValue
        '
        Me.celldataRowTemplate14ActivityValue.Initialize("ActivityValue")
        '
        'GroupByRow5
        '
        Me.GroupByRow5.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ProfileID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityTypeID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityType)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Descr)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17DateCreated)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17DateChanged)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ChangedBy)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Expr1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17EntityID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ExternalID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17PrimaryEntity)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Member)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Prospect)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Source)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Status)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17MemberSince)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityStartDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityEndDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityType1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17EntityName)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17Inactive)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17DateInactive)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow17ActivityValue)
        '
        'cellColumnManagerRow17ActivityID
        '
        Me.cellColumnManagerRow17ActivityID.Initialize("ActivityID")
        '
        'cellColumnManagerRow17ProfileID
        '
        Me.cellColumnManagerRow17ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow17ActivityTypeID
        '
        Me.cellColumnManagerRow17ActivityTypeID.Initialize("ActivityTypeID")
        '
        'cellColumnManagerRow17ActivityType
        '
        Me.cellColumnManagerRow17ActivityType.Initialize("ActivityType")
        '
        'cellColumnManagerRow17ActivityDate
        '
        Me.cellColumnManagerRow17ActivityDate.Initialize("ActivityDate")
        '
        'cellColumnManagerRow17Descr
        '
        Me.cellColumnManagerRow17Descr.Initialize("Descr")
        '
        'cellColumnManagerRow17DateCreated
        '
        Me.cellColumnManagerRow17DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow17DateChanged
        '
        Me.cellColumnManagerRow17DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow17ChangedBy
        '
        Me.cellColumnManagerRow17ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow17Expr1
        '
        Me.cellColumnManagerRow17Expr1.Initialize("Expr1")
        '
        'cellColumnManagerRow17EntityID
        '
        Me.cellColumnManagerRow17EntityID.Initialize("EntityID")
        '
        'cellColumnManagerRow17ExternalID
        '
        Me.cellColumnManagerRow17ExternalID.Initialize("ExternalID")
        '
        'cellColumnManagerRow17PrimaryEntity
        '
        Me.cellColumnManagerRow17PrimaryEntity.Initialize("PrimaryEntity")
        '
        'cellColumnManagerRow17Member
        '
        Me.cellColumnManagerRow17Member.Initialize("Member")
        '
        'cellColumnManagerRow17Prospect
        '
        Me.cellColumnManagerRow17Prospect.Initialize("Prospect")
        '
        'cellColumnManagerRow17Source
        '
        Me.cellColumnManagerRow17Source.Initialize("Source")
        '
        'cellColumnManagerRow17Status
        '
        Me.cellColumnManagerRow17Status.Initialize("Status")
        '
        'cellColumnManagerRow17MemberSince
        '
        Me.cellColumnManagerRow17MemberSince.Initialize("MemberSince")
        '
        'cellColumnManagerRow17ActivityStartDate
        '
        Me.cellColumnManagerRow17ActivityStartDate.Initialize("ActivityStartDate")
        '
        'cellColumnManagerRow17ActivityEndDate
        '
        Me.cellColumnManagerRow17ActivityEndDate.Initialize("ActivityEndDate")
        '
        'cellColumnManagerRow17ActivityType1
        '
        Me.cellColumnManagerRow17ActivityType1.Initialize("ActivityType1")
        '
        'cellColumnManagerRow17EntityName
        '
        Me.cellColumnManagerRow17EntityName.Initialize("EntityName")
        '
        'cellColumnManagerRow17Inactive
        '
        Me.cellColumnManagerRow17Inactive.Initialize("Inactive")
        '
        'cellColumnManagerRow17DateInactive
        '
        Me.cellColumnManagerRow17DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow17ActivityValue
        '
        Me.cellColumnManagerRow17ActivityValue.Initialize("ActivityValue")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 8)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(133, 13)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "MEMBERSHIP ACTIVITY:"
        '
        'cmdExcelMembershipActivity
        '
        Me.cmdExcelMembershipActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelMembershipActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcelMembershipActivity.Image = CType(resources.GetObject("cmdExcelMembershipActivity.Image"), System.Drawing.Image)
        Me.cmdExcelMembershipActivity.Location = New System.Drawing.Point(479, 19)
        Me.cmdExcelMembershipActivity.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelMembershipActivity.Name = "cmdExcelMembershipActivity"
        Me.cmdExcelMembershipActivity.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelMembershipActivity.TabIndex = 43
        '
        'frmProfilesMainMemberActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 391)
        Me.Controls.Add(Me.cmdRefreshActivity)
        Me.Controls.Add(Me.chkShowInactiveActivityRecords)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.dgMemberActivity)
        Me.Controls.Add(Me.cmdExcelMembershipActivity)
        Me.Controls.Add(Me.Label31)
        Me.Name = "frmProfilesMainMemberActivity"
        Me.Text = "Member Activity"
        CType(Me.DsMemberActivity1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMemberActivity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DsMemberActivity1 As Belbenix.dsMemberActivity
    Friend WithEvents mnuMemberActivity As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdRefreshActivity As System.Windows.Forms.Button
    Friend WithEvents daMemberActivity As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand20 As System.Data.SqlClient.SqlCommand
    Friend WithEvents chkShowInactiveActivityRecords As System.Windows.Forms.CheckBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents dgMemberActivity As Xceed.Grid.GridControl
    Friend WithEvents DataRow5 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate14ActivityID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Expr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14EntityID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ExternalID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14PrimaryEntity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Member As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Prospect As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Source As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Status As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14MemberSince As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityStartDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityEndDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityType1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14EntityName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14Inactive As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14DateInactive As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate14ActivityValue As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow5 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow17ActivityID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Expr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17EntityID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ExternalID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17PrimaryEntity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Member As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Prospect As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Source As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Status As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17MemberSince As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityStartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityEndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityType1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17EntityName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17Inactive As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17DateInactive As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow17ActivityValue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmdExcelMembershipActivity As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents colActivityID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEntityID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExternalID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrimaryEntity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMember As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProspect As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSource As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStatus As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMemberSince As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityType1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEntityName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInactive As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateInactive As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActivityValue As Xceed.Grid.DataBoundColumn
End Class
