<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainRelatedProfiles
    Inherits Belbenix.WC_WindowsForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainRelatedProfiles))
        Me.dgRelatedProfiles = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.colHomePhone = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colRelationType = New Xceed.Grid.DataBoundColumn()
        Me.colInvRelationType = New Xceed.Grid.DataBoundColumn()
        Me.colRelationTypePrimaryRelation = New Xceed.Grid.DataBoundColumn()
        Me.colInvRelationTypePrimaryRelation = New Xceed.Grid.DataBoundColumn()
        Me.colRelationID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colRelProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colRelationTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colInvRelationTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr2 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colMainContact = New Xceed.Grid.DataBoundColumn()
        Me.colReceivesCommunication = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colRelIsEditor = New Xceed.Grid.DataBoundColumn()
        Me.colBillingContact = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd = New Xceed.Grid.DataBoundColumn()
        Me.colProfilePermissionId = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colTotalUnits = New Xceed.Grid.DataBoundColumn()
        Me.RelatedProfileMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.DataRow3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate6ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6HomePhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelationType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6InvRelationType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelationTypePrimaryRelation2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6InvRelationTypePrimaryRelation2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelationID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelationTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6InvRelationTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Expr2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6MainContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6ReceivesCommunication = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6RelIsEditor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6BillingContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6ProfilePermissionId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6TotalUnits = New Xceed.Grid.DataCell()
        Me.DsProfileRelations1 = New Belbenix.dsProfileRelations()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow8ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8HomePhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelationType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8InvRelationType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelationTypePrimaryRelation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8InvRelationTypePrimaryRelation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelationID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelationTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8InvRelationTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8Expr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8MainContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8ReceivesCommunication = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8RelIsEditor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8BillingContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8ProfilePermissionId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow8TotalUnits = New Xceed.Grid.ColumnManagerCell()
        Me.daRelationTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand32 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdExcelRelProfiles = New System.Windows.Forms.Button()
        Me.lblRelatedProfilesTitle = New System.Windows.Forms.Label()
        Me.daProfileRelations = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.DsRelationTypePickList1 = New Belbenix.dsRelationTypePickList()
        Me.DsProfileRelationsV31 = New Belbenix.dsProfileRelationsV3()
        Me.lnkManageRelationships = New System.Windows.Forms.LinkLabel()
        CType(Me.dgRelatedProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileRelations1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRelationTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileRelationsV31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgRelatedProfiles
        '
        Me.dgRelatedProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRelatedProfiles.Columns.Add(Me.colASF)
        Me.dgRelatedProfiles.Columns.Add(Me.colWorkPhone)
        Me.dgRelatedProfiles.Columns.Add(Me.colEmail)
        Me.dgRelatedProfiles.Columns.Add(Me.colMember)
        Me.dgRelatedProfiles.Columns.Add(Me.colTotalUnits)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelationType)
        Me.dgRelatedProfiles.Columns.Add(Me.colInvRelationType)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelationTypePrimaryRelation)
        Me.dgRelatedProfiles.Columns.Add(Me.colInvRelationTypePrimaryRelation)
        Me.dgRelatedProfiles.Columns.Add(Me.colHomePhone)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelationID)
        Me.dgRelatedProfiles.Columns.Add(Me.colProfileID)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelProfileID)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelationTypeID)
        Me.dgRelatedProfiles.Columns.Add(Me.colInvRelationTypeID)
        Me.dgRelatedProfiles.Columns.Add(Me.colExpr1)
        Me.dgRelatedProfiles.Columns.Add(Me.colExpr2)
        Me.dgRelatedProfiles.Columns.Add(Me.colDateCreated)
        Me.dgRelatedProfiles.Columns.Add(Me.colDateChanged)
        Me.dgRelatedProfiles.Columns.Add(Me.colMainContact)
        Me.dgRelatedProfiles.Columns.Add(Me.colReceivesCommunication)
        Me.dgRelatedProfiles.Columns.Add(Me.colTitle)
        Me.dgRelatedProfiles.Columns.Add(Me.colRelIsEditor)
        Me.dgRelatedProfiles.Columns.Add(Me.colOrgInd)
        Me.dgRelatedProfiles.Columns.Add(Me.colProfilePermissionId)
        Me.dgRelatedProfiles.Columns.Add(Me.colBillingContact)
        Me.dgRelatedProfiles.ContextMenu = Me.RelatedProfileMenu1
        Me.dgRelatedProfiles.DataMember = "ProfileRelations"
        Me.dgRelatedProfiles.DataRowTemplate = Me.DataRow3
        Me.dgRelatedProfiles.DataSource = Me.DsProfileRelationsV31
        Me.dgRelatedProfiles.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgRelatedProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgRelatedProfiles.Location = New System.Drawing.Point(2, 23)
        Me.dgRelatedProfiles.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgRelatedProfiles.Name = "dgRelatedProfiles"
        Me.dgRelatedProfiles.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgRelatedProfiles.Size = New System.Drawing.Size(533, 357)
        Me.dgRelatedProfiles.TabIndex = 32
        '
        'colASF
        '
        Me.colASF.ReadOnly = True
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Related Profile"
        Me.colASF.VisibleIndex = 2
        Me.colASF.Width = 148
        Me.colASF.Initialize("ASF")
        '
        'colWorkPhone
        '
        Me.colWorkPhone.ReadOnly = True
        Me.colWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWorkPhone.Title = "Work Phone"
        Me.colWorkPhone.VisibleIndex = 6
        Me.colWorkPhone.Width = 138
        Me.colWorkPhone.Initialize("WorkPhone")
        '
        'colHomePhone
        '
        Me.colHomePhone.ReadOnly = True
        Me.colHomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHomePhone.Title = "Home Phone"
        Me.colHomePhone.VisibleIndex = 8
        Me.colHomePhone.Width = 120
        Me.colHomePhone.Initialize("HomePhone")
        '
        'colEmail
        '
        Me.colEmail.ReadOnly = True
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 7
        Me.colEmail.Width = 191
        Me.colEmail.Initialize("Email")
        '
        'colRelationType
        '
        Me.colRelationType.ReadOnly = True
        Me.colRelationType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationType.Title = "Inverse RelationType"
        Me.colRelationType.VisibleIndex = 19
        Me.colRelationType.Width = 154
        Me.colRelationType.Initialize("RelationType")
        '
        'colInvRelationType
        '
        Me.colInvRelationType.ReadOnly = True
        Me.colInvRelationType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvRelationType.Title = "Relation Type"
        Me.colInvRelationType.VisibleIndex = 5
        Me.colInvRelationType.Width = 109
        Me.colInvRelationType.Initialize("InvRelationType")
        '
        'colRelationTypePrimaryRelation
        '
        Me.colRelationTypePrimaryRelation.ReadOnly = True
        Me.colRelationTypePrimaryRelation.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationTypePrimaryRelation.Title = "RT Primary Relation"
        Me.colRelationTypePrimaryRelation.Visible = False
        Me.colRelationTypePrimaryRelation.VisibleIndex = 20
        Me.colRelationTypePrimaryRelation.Width = 93
        Me.colRelationTypePrimaryRelation.Initialize("RelationTypePrimaryRelation")
        '
        'colInvRelationTypePrimaryRelation
        '
        Me.colInvRelationTypePrimaryRelation.ReadOnly = True
        Me.colInvRelationTypePrimaryRelation.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvRelationTypePrimaryRelation.Title = "Primary Relation"
        Me.colInvRelationTypePrimaryRelation.VisibleIndex = 10
        Me.colInvRelationTypePrimaryRelation.Width = 62
        Me.colInvRelationTypePrimaryRelation.Initialize("InvRelationTypePrimaryRelation")
        '
        'colRelationID
        '
        Me.colRelationID.ReadOnly = True
        Me.colRelationID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationID.Title = "RelationID"
        Me.colRelationID.VisibleIndex = 15
        Me.colRelationID.Initialize("RelationID")
        '
        'colProfileID
        '
        Me.colProfileID.ReadOnly = True
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 16
        Me.colProfileID.Initialize("ProfileID")
        '
        'colRelProfileID
        '
        Me.colRelProfileID.ReadOnly = True
        Me.colRelProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelProfileID.Title = "ProfileID"
        Me.colRelProfileID.Visible = True
        Me.colRelProfileID.VisibleIndex = 17
        Me.colRelProfileID.Initialize("RelProfileID")
        '
        'colRelationTypeID
        '
        Me.colRelationTypeID.ReadOnly = True
        Me.colRelationTypeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationTypeID.Title = "RelationTypeID"
        Me.colRelationTypeID.Visible = False
        Me.colRelationTypeID.VisibleIndex = 17
        Me.colRelationTypeID.Initialize("RelationTypeID")
        '
        'colInvRelationTypeID
        '
        Me.colInvRelationTypeID.BackColor = System.Drawing.SystemColors.Info
        Me.colInvRelationTypeID.ReadOnly = False
        Me.colInvRelationTypeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvRelationTypeID.Title = "Relation Type ID"
        Me.colInvRelationTypeID.VisibleIndex = 4
        Me.colInvRelationTypeID.Width = 59
        Me.colInvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'colExpr1
        '
        Me.colExpr1.ReadOnly = True
        Me.colExpr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.Visible = False
        Me.colExpr1.VisibleIndex = 13
        Me.colExpr1.Initialize("Expr1")
        '
        'colExpr2
        '
        Me.colExpr2.ReadOnly = True
        Me.colExpr2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExpr2.Title = "Expr2"
        Me.colExpr2.Visible = False
        Me.colExpr2.VisibleIndex = 14
        Me.colExpr2.Initialize("Expr2")
        '
        'colDateCreated
        '
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 11
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.ReadOnly = True
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 11
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colMainContact
        '
        Me.colMainContact.ReadOnly = False
        Me.colMainContact.BackColor = System.Drawing.SystemColors.Info
        Me.colMainContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContact.Title = "Main Profile"
        Me.colMainContact.VisibleIndex = 0
        Me.colMainContact.Width = 56
        Me.colMainContact.Initialize("MainContact")
        '
        'colReceivesCommunication
        '
        Me.colReceivesCommunication.ReadOnly = False
        Me.colReceivesCommunication.BackColor = System.Drawing.SystemColors.Info
        Me.colReceivesCommunication.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReceivesCommunication.Title = "Receives Comm."
        Me.colReceivesCommunication.VisibleIndex = 9
        Me.colReceivesCommunication.Width = 65
        Me.colReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'colTitle
        '
        Me.colTitle.BackColor = System.Drawing.SystemColors.Info
        Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTitle.Title = "Relation Title"
        Me.colTitle.VisibleIndex = 3
        Me.colTitle.Width = 147
        Me.colTitle.Initialize("Title")
        '
        'colRelIsEditor
        '
        Me.colRelIsEditor.ReadOnly = False
        Me.colRelIsEditor.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelIsEditor.Title = "Editor"
        Me.colRelIsEditor.VisibleIndex = 1
        Me.colRelIsEditor.Width = 65
        Me.colRelIsEditor.Initialize("RelIsEditor")
        '
        'colOrgInd
        '
        Me.colOrgInd.ReadOnly = True
        Me.colOrgInd.Visible = False
        Me.colOrgInd.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgInd.Title = "Is Org"
        Me.colOrgInd.VisibleIndex = 21
        Me.colOrgInd.Width = 65
        Me.colOrgInd.Initialize("OrgInd")
        '
        'colProfilePermissionId
        '
        Me.colProfilePermissionId.ReadOnly = True
        Me.colProfilePermissionId.Visible = False
        Me.colProfilePermissionId.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfilePermissionId.Title = "ProfilePermissionId"
        Me.colProfilePermissionId.VisibleIndex = 22
        Me.colProfilePermissionId.Width = 65
        Me.colProfilePermissionId.Initialize("ProfilePermissionId")
        '
        'colMember
        '
        Me.colMember.ReadOnly = True
        Me.colMember.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 0
        Me.colMember.Width = 60
        Me.colMember.Initialize("Member")
        '
        'colTotalUnits
        '
        Me.colTotalUnits.ReadOnly = True
        Me.colTotalUnits.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTotalUnits.Title = "Units"
        Me.colTotalUnits.VisibleIndex = 0
        Me.colTotalUnits.Width = 60
        Me.colTotalUnits.Initialize("TotalUnits")
        '
        'colBillingContact
        '
        Me.colBillingContact.ReadOnly = False
        Me.colBillingContact.BackColor = System.Drawing.SystemColors.Info
        Me.colBillingContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillingContact.Title = "Billing Contact"
        Me.colBillingContact.VisibleIndex = 23
        Me.colBillingContact.Width = 65
        Me.colBillingContact.Initialize("BillingContact")
        '
        'RelatedProfileMenu1
        '
        Me.RelatedProfileMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem25, Me.MenuItem26, Me.MenuItem2, Me.MenuItem29, Me.MenuItem28, Me.MenuItem27, Me.MenuItem31, Me.MenuItem6, Me.MenuItem7, Me.MenuItem30, Me.MenuItem3, Me.MenuItem8, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 0
        Me.MenuItem25.Text = "Create New Relation"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 1
        Me.MenuItem26.Text = "Relate Existing Profile"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Delete Relation"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 3
        Me.MenuItem29.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 4
        Me.MenuItem28.Text = "Save Changes"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 5
        Me.MenuItem27.Text = "-"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 6
        Me.MenuItem31.Text = "Add Selected Related Profile to Current Dataset"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "Add All Related Profiles to Current Dataset"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 8
        Me.MenuItem7.Text = "Add All Primary Related Profiles to Current Dataset"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 9
        Me.MenuItem30.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 10
        Me.MenuItem3.Text = "Set As Main Contact"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 11
        Me.MenuItem8.Text = "Clear All Main Contacts"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 12
        Me.MenuItem4.Text = "Set to Receive Communication"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 13
        Me.MenuItem5.Text = "Set To NOT Receive Communication"
        '
        'DataRow3
        '
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6ASF)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6WorkPhone)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6HomePhone)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6Email)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelationType)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6InvRelationType)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelationTypePrimaryRelation2)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6InvRelationTypePrimaryRelation2)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelationID)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6ProfileID)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelProfileID)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelationTypeID)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6InvRelationTypeID)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6Expr1)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6Expr2)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6DateCreated)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6DateChanged)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6MainContact)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6ReceivesCommunication)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6Title)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6RelIsEditor)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6BillingContact)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6OrgInd)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6ProfilePermissionId)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6Member)
        Me.DataRow3.Cells.Add(Me.celldataRowTemplate6TotalUnits)
        '
        'celldataRowTemplate6ASF
        '
        Me.celldataRowTemplate6ASF.ForeColor = System.Drawing.Color.Blue
        Me.celldataRowTemplate6ASF.Initialize("ASF")
        '
        'celldataRowTemplate6WorkPhone
        '
        Me.celldataRowTemplate6WorkPhone.Initialize("WorkPhone")
        '
        'celldataRowTemplate6HomePhone
        '
        Me.celldataRowTemplate6HomePhone.Initialize("HomePhone")
        '
        'celldataRowTemplate6Email
        '
        Me.celldataRowTemplate6Email.ForeColor = System.Drawing.SystemColors.WindowText
        Me.celldataRowTemplate6Email.Initialize("Email")
        '
        'celldataRowTemplate6RelationType
        '
        Me.celldataRowTemplate6RelationType.Initialize("RelationType")
        '
        'celldataRowTemplate6InvRelationType
        '
        Me.celldataRowTemplate6InvRelationType.Initialize("InvRelationType")
        '
        'celldataRowTemplate6RelationTypePrimaryRelation2
        '
        Me.celldataRowTemplate6RelationTypePrimaryRelation2.Initialize("RelationTypePrimaryRelation")
        '
        'celldataRowTemplate6InvRelationTypePrimaryRelation2
        '
        Me.celldataRowTemplate6InvRelationTypePrimaryRelation2.Initialize("InvRelationTypePrimaryRelation")
        '
        'celldataRowTemplate6RelationID
        '
        Me.celldataRowTemplate6RelationID.Initialize("RelationID")
        '
        'celldataRowTemplate6ProfileID
        '
        Me.celldataRowTemplate6ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate6RelProfileID
        '
        Me.celldataRowTemplate6RelProfileID.Initialize("RelProfileID")
        '
        'celldataRowTemplate6RelationTypeID
        '
        Me.celldataRowTemplate6RelationTypeID.Initialize("RelationTypeID")
        '
        'celldataRowTemplate6InvRelationTypeID
        '
        Me.celldataRowTemplate6InvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'celldataRowTemplate6Expr1
        '
        Me.celldataRowTemplate6Expr1.Initialize("Expr1")
        '
        'celldataRowTemplate6Expr2
        '
        Me.celldataRowTemplate6Expr2.Initialize("Expr2")
        '
        'celldataRowTemplate6DateCreated
        '
        Me.celldataRowTemplate6DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate6DateChanged
        '
        Me.celldataRowTemplate6DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate6MainContact
        '
        Me.celldataRowTemplate6MainContact.Initialize("MainContact")
        '
        'celldataRowTemplate6ReceivesCommunication
        '
        Me.celldataRowTemplate6ReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'celldataRowTemplate6Title
        '
        Me.celldataRowTemplate6Title.Initialize("Title")
        '
        'celldataRowTemplate6RelIsEditor
        '
        Me.celldataRowTemplate6RelIsEditor.Initialize("RelIsEditor")
        '
        'celldataRowTemplate6BillingContact
        '
        Me.celldataRowTemplate6BillingContact.Initialize("BillingContact")
        '
        'celldataRowTemplate6OrgInd
        '
        Me.celldataRowTemplate6OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate6ProfilePermissionId
        '
        Me.celldataRowTemplate6ProfilePermissionId.Initialize("ProfilePermissionId")
        '
        'celldataRowTemplate6Member
        '
        Me.celldataRowTemplate6Member.Initialize("Member")
        '
        'celldataRowTemplate6TotalUnits
        '
        Me.celldataRowTemplate6TotalUnits.Initialize("TotalUnits")
        '
        'DsProfileRelations1
        '
        Me.DsProfileRelations1.DataSetName = "dsProfileRelations"
        Me.DsProfileRelations1.EnforceConstraints = False
        Me.DsProfileRelations1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileRelations1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8ASF)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8WorkPhone)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8HomePhone)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8Email)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelationType)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8InvRelationType)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelationTypePrimaryRelation)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8InvRelationTypePrimaryRelation)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelationID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8ProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelationTypeID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8InvRelationTypeID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8Expr1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8Expr2)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8DateCreated)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8DateChanged)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8MainContact)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8ReceivesCommunication)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8Title)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8RelIsEditor)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8BillingContact)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8OrgInd)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8ProfilePermissionId)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8Member)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow8TotalUnits)
        Me.ColumnManagerRow3.Height = 37
        '
        'cellColumnManagerRow8ASF
        '
        Me.cellColumnManagerRow8ASF.Initialize("ASF")
        '
        'cellColumnManagerRow8WorkPhone
        '
        Me.cellColumnManagerRow8WorkPhone.Initialize("WorkPhone")
        '
        'cellColumnManagerRow8HomePhone
        '
        Me.cellColumnManagerRow8HomePhone.Initialize("HomePhone")
        '
        'cellColumnManagerRow8Email
        '
        Me.cellColumnManagerRow8Email.Initialize("Email")
        '
        'cellColumnManagerRow8RelationType
        '
        Me.cellColumnManagerRow8RelationType.Initialize("RelationType")
        '
        'cellColumnManagerRow8InvRelationType
        '
        Me.cellColumnManagerRow8InvRelationType.Initialize("InvRelationType")
        '
        'cellColumnManagerRow8RelationTypePrimaryRelation
        '
        Me.cellColumnManagerRow8RelationTypePrimaryRelation.Initialize("RelationTypePrimaryRelation")
        '
        'cellColumnManagerRow8InvRelationTypePrimaryRelation
        '
        Me.cellColumnManagerRow8InvRelationTypePrimaryRelation.Initialize("InvRelationTypePrimaryRelation")
        '
        'cellColumnManagerRow8RelationID
        '
        Me.cellColumnManagerRow8RelationID.Initialize("RelationID")
        '
        'cellColumnManagerRow8ProfileID
        '
        Me.cellColumnManagerRow8ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow8RelProfileID
        '
        Me.cellColumnManagerRow8RelProfileID.Initialize("RelProfileID")
        '
        'cellColumnManagerRow8RelationTypeID
        '
        Me.cellColumnManagerRow8RelationTypeID.Initialize("RelationTypeID")
        '
        'cellColumnManagerRow8InvRelationTypeID
        '
        Me.cellColumnManagerRow8InvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'cellColumnManagerRow8Expr1
        '
        Me.cellColumnManagerRow8Expr1.Initialize("Expr1")
        '
        'cellColumnManagerRow8Expr2
        '
        Me.cellColumnManagerRow8Expr2.Initialize("Expr2")
        '
        'cellColumnManagerRow8DateCreated
        '
        Me.cellColumnManagerRow8DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow8DateChanged
        '
        Me.cellColumnManagerRow8DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow8MainContact
        '
        Me.cellColumnManagerRow8MainContact.Initialize("MainContact")
        '
        'cellColumnManagerRow8ReceivesCommunication
        '
        Me.cellColumnManagerRow8ReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'cellColumnManagerRow8Title
        '
        Me.cellColumnManagerRow8Title.Initialize("Title")
        '
        'cellColumnManagerRow8RelIsEditor
        '
        Me.cellColumnManagerRow8RelIsEditor.Initialize("RelIsEditor")
        '
        'cellColumnManagerRow8BillingContact
        '
        Me.cellColumnManagerRow8BillingContact.Initialize("BillingContact")
        '
        'cellColumnManagerRow8OrgInd
        '
        Me.cellColumnManagerRow8OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow8ProfilePermissionId
        '
        Me.cellColumnManagerRow8ProfilePermissionId.Initialize("ProfilePermissionId")
        '
        'cellColumnManagerRow8Member
        '
        Me.cellColumnManagerRow8Member.Initialize("Member")
        '
        'cellColumnManagerRow8TotalUnits
        '
        Me.cellColumnManagerRow8TotalUnits.Initialize("TotalUnits")
        '
        'daRelationTypes
        '
        Me.daRelationTypes.SelectCommand = Me.SqlSelectCommand32
        Me.daRelationTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RelationType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RelationType", "RelationType"), New System.Data.Common.DataColumnMapping("RelationTypeId", "RelationTypeId"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType")})})
        '
        'SqlSelectCommand32
        '
        Me.SqlSelectCommand32.CommandText = "SELECT RelationType, RelationTypeId, InvRelationType FROM RelationType"
        Me.SqlSelectCommand32.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdExcelRelProfiles
        '
        Me.cmdExcelRelProfiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelRelProfiles.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelRelProfiles.Image = CType(resources.GetObject("cmdExcelRelProfiles.Image"), System.Drawing.Image)
        Me.cmdExcelRelProfiles.Location = New System.Drawing.Point(517, 3)
        Me.cmdExcelRelProfiles.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelRelProfiles.Name = "cmdExcelRelProfiles"
        Me.cmdExcelRelProfiles.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelRelProfiles.TabIndex = 31
        '
        'lblRelatedProfilesTitle
        '
        Me.lblRelatedProfilesTitle.AutoSize = True
        Me.lblRelatedProfilesTitle.Location = New System.Drawing.Point(2, 1)
        Me.lblRelatedProfilesTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRelatedProfilesTitle.Name = "lblRelatedProfilesTitle"
        Me.lblRelatedProfilesTitle.Size = New System.Drawing.Size(112, 13)
        Me.lblRelatedProfilesTitle.TabIndex = 30
        Me.lblRelatedProfilesTitle.Text = "RELATED PROFILES"
        Me.lblRelatedProfilesTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'daProfileRelations
        '
        Me.daProfileRelations.SelectCommand = Me.SqlSelectCommand3
        Me.daProfileRelations.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProfileRelations", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("RelationType", "RelationType"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType"), New System.Data.Common.DataColumnMapping("RelationTypePrimaryRelation", "RelationTypePrimaryRelation"), New System.Data.Common.DataColumnMapping("InvRelationTypePrimaryRelation", "InvRelationTypePrimaryRelation"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("RelProfileID", "RelProfileID"), New System.Data.Common.DataColumnMapping("RelationTypeID", "RelationTypeID"), New System.Data.Common.DataColumnMapping("InvRelationTypeID", "InvRelationTypeID"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("MainContact", "MainContact"), New System.Data.Common.DataColumnMapping("ReceivesCommunication", "ReceivesCommunication"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("RelIsEditor", "RelIsEditor"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("ProfilePermissionId", "ProfilePermissionId"), New System.Data.Common.DataColumnMapping("BillingContact", "BillingContact")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'DsRelationTypePickList1
        '
        Me.DsRelationTypePickList1.DataSetName = "dsRelationTypePickList"
        Me.DsRelationTypePickList1.EnforceConstraints = False
        Me.DsRelationTypePickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRelationTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DsProfileRelationsV31
        '
        Me.DsProfileRelationsV31.DataSetName = "dsProfileRelationsV3"
        Me.DsProfileRelationsV31.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lnkManageRelationships
        '
        Me.lnkManageRelationships.AutoSize = True
        Me.lnkManageRelationships.Location = New System.Drawing.Point(400, 7)
        Me.lnkManageRelationships.Name = "lnkManageRelationships"
        Me.lnkManageRelationships.Size = New System.Drawing.Size(112, 13)
        Me.lnkManageRelationships.TabIndex = 33
        Me.lnkManageRelationships.TabStop = True
        Me.lnkManageRelationships.Text = "Manage Relationships"
        '
        'frmProfilesMainRelatedProfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 383)
        Me.Controls.Add(Me.lnkManageRelationships)
        Me.Controls.Add(Me.dgRelatedProfiles)
        Me.Controls.Add(Me.cmdExcelRelProfiles)
        Me.Controls.Add(Me.lblRelatedProfilesTitle)
        Me.Name = "frmProfilesMainRelatedProfiles"
        Me.Text = "frmProfilesMainRelatedProfiles"
        CType(Me.dgRelatedProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileRelations1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRelationTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileRelationsV31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgRelatedProfiles As Xceed.Grid.GridControl
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWorkPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colHomePhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelationType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvRelationType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelationTypePrimaryRelation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvRelationTypePrimaryRelation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelationID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelationTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvRelationTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpr2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMainContact As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReceivesCommunication As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelIsEditor As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillingContact As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOrgInd As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfilePermissionId As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMember As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTotalUnits As Xceed.Grid.DataBoundColumn
    Friend WithEvents RelatedProfileMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents DataRow3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate6ASF As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6WorkPhone As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6HomePhone As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Email As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelationType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6InvRelationType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelationTypePrimaryRelation2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6InvRelationTypePrimaryRelation2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelationID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelationTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6InvRelationTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Expr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Expr2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6MainContact As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6ReceivesCommunication As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Title As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6RelIsEditor As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6BillingContact As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6OrgInd As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6ProfilePermissionId As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Member As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6TotalUnits As Xceed.Grid.DataCell
    Friend WithEvents DsProfileRelations1 As Belbenix.dsProfileRelations
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow8ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8WorkPhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8HomePhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelationType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8InvRelationType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelationTypePrimaryRelation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8InvRelationTypePrimaryRelation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelationID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelationTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8InvRelationTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8Expr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8Expr2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8MainContact As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8ReceivesCommunication As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8RelIsEditor As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8BillingContact As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8OrgInd As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8ProfilePermissionId As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8Member As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow8TotalUnits As Xceed.Grid.ColumnManagerCell
    Friend WithEvents daRelationTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand32 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdExcelRelProfiles As System.Windows.Forms.Button
    Friend WithEvents lblRelatedProfilesTitle As System.Windows.Forms.Label
    Friend WithEvents daProfileRelations As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsRelationTypePickList1 As Belbenix.dsRelationTypePickList
    Friend WithEvents DsProfileRelationsV31 As Belbenix.dsProfileRelationsV3
    Friend WithEvents lnkManageRelationships As System.Windows.Forms.LinkLabel
End Class
