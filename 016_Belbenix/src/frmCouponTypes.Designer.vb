<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCouponTypes
    Inherits WC_WindowsForm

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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.numMaxCoupons = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtAdminEmailAdd = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkShowInDirectory = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.Txttemplatename = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDirectoryIcon = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtOrglogo = New System.Windows.Forms.TextBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.ChkMembersOnly = New System.Windows.Forms.CheckBox()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1CouponType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CouponTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Description = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MembersOnly = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Active = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateShowInDirectory = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdminEmailAdd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DirectoryIcon = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TemplateName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgLogo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Comments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MaxCouponsPerProfile = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1CouponType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CouponTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Description = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MembersOnly = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Active = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRowShowInDirectory = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdminEmailAdd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DirectoryIcon = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TemplateName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgLogo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Comments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MaxCouponsPerProfile = New Xceed.Grid.ColumnManagerCell()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colCouponType = New Xceed.Grid.DataBoundColumn()
        Me.colCouponTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colDescription = New Xceed.Grid.DataBoundColumn()
        Me.colMembersOnly = New Xceed.Grid.DataBoundColumn()
        Me.colActive = New Xceed.Grid.DataBoundColumn()
        Me.colExpires = New Xceed.Grid.DataBoundColumn()
        Me.coShowInDirectory = New Xceed.Grid.DataBoundColumn()
        Me.colAdminEmailAdd = New Xceed.Grid.DataBoundColumn()
        Me.colDirectoryIcon = New Xceed.Grid.DataBoundColumn()
        Me.colTemplateName = New Xceed.Grid.DataBoundColumn()
        Me.colOrgLogo = New Xceed.Grid.DataBoundColumn()
        Me.colComments = New Xceed.Grid.DataBoundColumn()
        Me.colMaxCouponsPerProfile = New Xceed.Grid.DataBoundColumn()
        Me.DsCouponTypes1 = New Belbenix.dsCouponTypes()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numMaxCoupons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCouponTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "COUPON TYPES"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(174, 38)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(255, 38)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 6
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(93, 38)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(12, 38)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(6, 38)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(193, 22)
        Me.txtCode.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(205, 38)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(466, 22)
        Me.txtDescr.TabIndex = 1
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(677, 38)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(85, 22)
        Me.txtID.TabIndex = 2
        Me.txtID.Text = "0"
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Coupon Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(741, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.numMaxCoupons)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtAdminEmailAdd)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.chkShowInDirectory)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtComments)
        Me.GroupBox1.Controls.Add(Me.Txttemplatename)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtDirectoryIcon)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtOrglogo)
        Me.GroupBox1.Controls.Add(Me.ChkActive)
        Me.GroupBox1.Controls.Add(Me.ChkMembersOnly)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(768, 393)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code:"
        '
        'numMaxCoupons
        '
        Me.numMaxCoupons.Location = New System.Drawing.Point(9, 365)
        Me.numMaxCoupons.Name = "numMaxCoupons"
        Me.numMaxCoupons.Size = New System.Drawing.Size(66, 22)
        Me.numMaxCoupons.TabIndex = 21
        Me.numMaxCoupons.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 348)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(246, 14)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Maximum Coupons Allowed Per Profile"
        '
        'TxtAdminEmailAdd
        '
        Me.TxtAdminEmailAdd.Location = New System.Drawing.Point(7, 109)
        Me.TxtAdminEmailAdd.Name = "TxtAdminEmailAdd"
        Me.TxtAdminEmailAdd.Size = New System.Drawing.Size(334, 22)
        Me.TxtAdminEmailAdd.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 14)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Approval Email Address"
        '
        'chkShowInDirectory
        '
        Me.chkShowInDirectory.AutoSize = True
        Me.chkShowInDirectory.Location = New System.Drawing.Point(350, 67)
        Me.chkShowInDirectory.Name = "chkShowInDirectory"
        Me.chkShowInDirectory.Size = New System.Drawing.Size(260, 18)
        Me.chkShowInDirectory.TabIndex = 17
        Me.chkShowInDirectory.Text = "Show Coupon Icon in Public Directory"
        Me.chkShowInDirectory.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 14)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Comments/Disclaimer"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(6, 302)
        Me.TxtComments.Multiline = True
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtComments.Size = New System.Drawing.Size(584, 43)
        Me.TxtComments.TabIndex = 15
        '
        'Txttemplatename
        '
        Me.Txttemplatename.Location = New System.Drawing.Point(6, 254)
        Me.Txttemplatename.Name = "Txttemplatename"
        Me.Txttemplatename.Size = New System.Drawing.Size(584, 22)
        Me.Txttemplatename.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 234)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 14)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Custom Template Page URL (Optional)"
        '
        'TxtDirectoryIcon
        '
        Me.TxtDirectoryIcon.Location = New System.Drawing.Point(6, 206)
        Me.TxtDirectoryIcon.Name = "TxtDirectoryIcon"
        Me.TxtDirectoryIcon.Size = New System.Drawing.Size(584, 22)
        Me.TxtDirectoryIcon.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Directory Icon Logo URL (Optional)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(218, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Organization Logo URL (Optional)"
        '
        'TxtOrglogo
        '
        Me.TxtOrglogo.Location = New System.Drawing.Point(6, 158)
        Me.TxtOrglogo.Name = "TxtOrglogo"
        Me.TxtOrglogo.Size = New System.Drawing.Size(584, 22)
        Me.TxtOrglogo.TabIndex = 9
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Location = New System.Drawing.Point(205, 66)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.Size = New System.Drawing.Size(63, 18)
        Me.ChkActive.TabIndex = 7
        Me.ChkActive.Text = "Active"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'ChkMembersOnly
        '
        Me.ChkMembersOnly.AutoSize = True
        Me.ChkMembersOnly.Location = New System.Drawing.Point(6, 66)
        Me.ChkMembersOnly.Name = "ChkMembersOnly"
        Me.ChkMembersOnly.Size = New System.Drawing.Size(122, 18)
        Me.ChkMembersOnly.TabIndex = 6
        Me.ChkMembersOnly.Text = "Member's Only "
        Me.ChkMembersOnly.UseVisualStyleBackColor = True
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CouponType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CouponTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Description)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MembersOnly)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Active)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateShowInDirectory)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdminEmailAdd)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DirectoryIcon)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TemplateName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgLogo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Comments)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MaxCouponsPerProfile)
        '
        'celldataRowTemplate1CouponType
        '
        Me.celldataRowTemplate1CouponType.Initialize("CouponType")
        '
        'celldataRowTemplate1CouponTypeID
        '
        Me.celldataRowTemplate1CouponTypeID.Initialize("CouponTypeID")
        '
        'celldataRowTemplate1Description
        '
        Me.celldataRowTemplate1Description.Initialize("Description")
        '
        'celldataRowTemplate1MembersOnly
        '
        Me.celldataRowTemplate1MembersOnly.Initialize("MembersOnly")
        '
        'celldataRowTemplate1Active
        '
        Me.celldataRowTemplate1Active.Initialize("Active")
        '
        'celldataRowTemplate1Expires
        '
        Me.celldataRowTemplate1Expires.Initialize("Expires")
        '
        'celldataRowTemplateShowInDirectory
        '
        Me.celldataRowTemplateShowInDirectory.Initialize("ShowInDirectory")
        '
        'celldataRowTemplate1AdminEmailAdd
        '
        Me.celldataRowTemplate1AdminEmailAdd.Initialize("AdminEmailAdd")
        '
        'celldataRowTemplate1DirectoryIcon
        '
        Me.celldataRowTemplate1DirectoryIcon.Initialize("DirectoryIcon")
        '
        'celldataRowTemplate1TemplateName
        '
        Me.celldataRowTemplate1TemplateName.Initialize("TemplateName")
        '
        'celldataRowTemplate1OrgLogo
        '
        Me.celldataRowTemplate1OrgLogo.Initialize("OrgLogo")
        '
        'celldataRowTemplate1Comments
        '
        Me.celldataRowTemplate1Comments.Initialize("Comments")
        '
        'celldataRowTemplate1MaxCouponsPerProfile
        '
        Me.celldataRowTemplate1MaxCouponsPerProfile.Initialize("MaxCouponsPerProfile")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CouponType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CouponTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Description)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MembersOnly)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Active)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRowShowInDirectory)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdminEmailAdd)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DirectoryIcon)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TemplateName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgLogo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Comments)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MaxCouponsPerProfile)
        '
        'cellColumnManagerRow1CouponType
        '
        Me.cellColumnManagerRow1CouponType.Initialize("CouponType")
        '
        'cellColumnManagerRow1CouponTypeID
        '
        Me.cellColumnManagerRow1CouponTypeID.Initialize("CouponTypeID")
        '
        'cellColumnManagerRow1Description
        '
        Me.cellColumnManagerRow1Description.Initialize("Description")
        '
        'cellColumnManagerRow1MembersOnly
        '
        Me.cellColumnManagerRow1MembersOnly.Initialize("MembersOnly")
        '
        'cellColumnManagerRow1Active
        '
        Me.cellColumnManagerRow1Active.Initialize("Active")
        '
        'cellColumnManagerRow1Expires
        '
        Me.cellColumnManagerRow1Expires.Initialize("Expires")
        '
        'cellColumnManagerRowShowInDirectory
        '
        Me.cellColumnManagerRowShowInDirectory.Initialize("ShowInDirectory")
        '
        'cellColumnManagerRow1AdminEmailAdd
        '
        Me.cellColumnManagerRow1AdminEmailAdd.Initialize("AdminEmailAdd")
        '
        'cellColumnManagerRow1DirectoryIcon
        '
        Me.cellColumnManagerRow1DirectoryIcon.Initialize("DirectoryIcon")
        '
        'cellColumnManagerRow1TemplateName
        '
        Me.cellColumnManagerRow1TemplateName.Initialize("TemplateName")
        '
        'cellColumnManagerRow1OrgLogo
        '
        Me.cellColumnManagerRow1OrgLogo.Initialize("OrgLogo")
        '
        'cellColumnManagerRow1Comments
        '
        Me.cellColumnManagerRow1Comments.Initialize("Comments")
        '
        'cellColumnManagerRow1MaxCouponsPerProfile
        '
        Me.cellColumnManagerRow1MaxCouponsPerProfile.Initialize("MaxCouponsPerProfile")
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colCouponType)
        Me.dgCodes.Columns.Add(Me.colCouponTypeID)
        Me.dgCodes.Columns.Add(Me.colDescription)
        Me.dgCodes.Columns.Add(Me.colMembersOnly)
        Me.dgCodes.Columns.Add(Me.colActive)
        Me.dgCodes.Columns.Add(Me.colExpires)
        Me.dgCodes.Columns.Add(Me.coShowInDirectory)
        Me.dgCodes.Columns.Add(Me.colAdminEmailAdd)
        Me.dgCodes.Columns.Add(Me.colDirectoryIcon)
        Me.dgCodes.Columns.Add(Me.colTemplateName)
        Me.dgCodes.Columns.Add(Me.colOrgLogo)
        Me.dgCodes.Columns.Add(Me.colComments)
        Me.dgCodes.Columns.Add(Me.colMaxCouponsPerProfile)
        Me.dgCodes.DataMember = "CouponType"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.DsCouponTypes1
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(12, 466)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(768, 167)
        Me.dgCodes.TabIndex = 0
        '
        'colCouponType
        '
        Me.colCouponType.Title = "Coupon Type"
        Me.colCouponType.VisibleIndex = 0
        Me.colCouponType.Width = 261
        Me.colCouponType.Initialize("CouponType")
        '
        'colCouponTypeID
        '
        Me.colCouponTypeID.Title = "Coupon Type ID"
        Me.colCouponTypeID.VisibleIndex = 1
        Me.colCouponTypeID.Width = 127
        Me.colCouponTypeID.Initialize("CouponTypeID")
        '
        'colDescription
        '
        Me.colDescription.Title = "Description"
        Me.colDescription.VisibleIndex = 2
        Me.colDescription.Width = 216
        Me.colDescription.Initialize("Description")
        '
        'colMembersOnly
        '
        Me.colMembersOnly.Title = "Members Only"
        Me.colMembersOnly.VisibleIndex = 3
        Me.colMembersOnly.Initialize("MembersOnly")
        '
        'colActive
        '
        Me.colActive.Title = "Active"
        Me.colActive.VisibleIndex = 4
        Me.colActive.Initialize("Active")
        '
        'colExpires
        '
        Me.colExpires.FormatSpecifier = "d"
        Me.colExpires.Title = "Expires"
        Me.colExpires.VisibleIndex = 5
        Me.colExpires.Initialize("Expires")
        '
        'coShowInDirectory
        '
        Me.coShowInDirectory.Title = "Show In Directory"
        Me.coShowInDirectory.VisibleIndex = 6
        Me.coShowInDirectory.Width = 140
        Me.coShowInDirectory.Initialize("ShowInDirectory")
        '
        'colAdminEmailAdd
        '
        Me.colAdminEmailAdd.Title = "Admin Email"
        Me.colAdminEmailAdd.VisibleIndex = 7
        Me.colAdminEmailAdd.Width = 186
        Me.colAdminEmailAdd.Initialize("AdminEmailAdd")
        '
        'colDirectoryIcon
        '
        Me.colDirectoryIcon.Title = "Directory Icon"
        Me.colDirectoryIcon.VisibleIndex = 8
        Me.colDirectoryIcon.Width = 294
        Me.colDirectoryIcon.Initialize("DirectoryIcon")
        '
        'colTemplateName
        '
        Me.colTemplateName.Title = "Custom Template Page URL"
        Me.colTemplateName.VisibleIndex = 9
        Me.colTemplateName.Width = 281
        Me.colTemplateName.Initialize("TemplateName")
        '
        'colOrgLogo
        '
        Me.colOrgLogo.Title = "Organization Logo"
        Me.colOrgLogo.VisibleIndex = 10
        Me.colOrgLogo.Width = 227
        Me.colOrgLogo.Initialize("OrgLogo")
        '
        'colComments
        '
        Me.colComments.Title = "Comments/Disclaimer"
        Me.colComments.VisibleIndex = 11
        Me.colComments.Width = 310
        Me.colComments.Initialize("Comments")
        '
        'colMaxCouponsPerProfile
        '
        Me.colMaxCouponsPerProfile.Title = "Max Coupons Per Profile"
        Me.colMaxCouponsPerProfile.VisibleIndex = 12
        Me.colMaxCouponsPerProfile.Width = 183
        Me.colMaxCouponsPerProfile.Initialize("MaxCouponsPerProfile")
        '
        'DsCouponTypes1
        '
        Me.DsCouponTypes1.DataSetName = "dsCouponTypes"
        Me.DsCouponTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmCouponTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 641)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCouponTypes"
        Me.ShowInTaskbar = False
        Me.Text = "Coupon Types"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numMaxCoupons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCouponTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Private WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMembersOnly As System.Windows.Forms.CheckBox
    Friend WithEvents TxtOrglogo As System.Windows.Forms.TextBox
    Friend WithEvents TxtDirectoryIcon As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents Txttemplatename As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkShowInDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAdminEmailAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numMaxCoupons As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents celldataRowTemplate1CouponType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CouponTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Description As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MembersOnly As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Active As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Expires As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplateShowInDirectory As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AdminEmailAdd As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DirectoryIcon As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TemplateName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1OrgLogo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Comments As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MaxCouponsPerProfile As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CouponType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CouponTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Description As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MembersOnly As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Active As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Expires As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRowShowInDirectory As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AdminEmailAdd As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DirectoryIcon As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TemplateName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1OrgLogo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Comments As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MaxCouponsPerProfile As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colCouponType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCouponTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescription As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMembersOnly As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActive As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpires As Xceed.Grid.DataBoundColumn
    Friend WithEvents coShowInDirectory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdminEmailAdd As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDirectoryIcon As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTemplateName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOrgLogo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colComments As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMaxCouponsPerProfile As Xceed.Grid.DataBoundColumn
    Friend WithEvents DsCouponTypes1 As Belbenix.dsCouponTypes
End Class
