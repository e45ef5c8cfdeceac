<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoupons
    Inherits WC_WindowsForm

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

    Friend WithEvents dgCoupons As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents daCoupons As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsCoupon1 As Belbenix.dsCoupon
    Friend WithEvents cellColumnManagerRow1CouponID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CouponID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1URL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1URL As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Expires As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Expires As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Email As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Phone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Phone As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DisplayName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DisplayName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Approved As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Approved As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ApprovedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ApprovedBy As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Price As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Price As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Reference As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Reference As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CreatedByFirstName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreatedByFirstName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CreatedByLastName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreatedByLastName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CreatedByEmail As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreatedByEmail As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CreatedByPhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreatedByPhone As Xceed.Grid.DataCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents celldataRowTemplate1CouponTypeID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CouponTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colCouponID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpires As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDisplayName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApproved As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApprovedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReference As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreatedByFirstName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreatedByLastName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreatedByEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreatedByPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCouponTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents ComboBoxEditor1 As Xceed.Grid.Editors.ComboBoxEditor
    Friend WithEvents colLogoLocation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLogoLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBY As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1LogoLocation As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LogoLink As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBY As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1LogoLocation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LogoLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBY As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dsCouponTypes As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents NumericViewer1 As Xceed.Grid.Viewers.NumericViewer
    Friend WithEvents ddStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddProfile As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoupons))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.daCoupons = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgCoupons = New Xceed.Grid.GridControl()
        Me.colCouponID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colURL = New Xceed.Grid.DataBoundColumn()
        Me.colExpires = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colPhone = New Xceed.Grid.DataBoundColumn()
        Me.colDisplayName = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colApproved = New Xceed.Grid.DataBoundColumn()
        Me.colApprovedBy = New Xceed.Grid.DataBoundColumn()
        Me.colPrice = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colReference = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedByFirstName = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedByLastName = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedByEmail = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedByPhone = New Xceed.Grid.DataBoundColumn()
        Me.colCouponTypeID = New Xceed.Grid.DataBoundColumn()
        Me.ComboBoxEditor1 = New Xceed.Grid.Editors.ComboBoxEditor()
        Me.NumericViewer1 = New Xceed.Grid.Viewers.NumericViewer()
        Me.colLogoLocation = New Xceed.Grid.DataBoundColumn()
        Me.colLogoLink = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBY = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1CouponID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1URL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DisplayName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Approved = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApprovedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Price = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Reference = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreatedByFirstName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreatedByLastName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreatedByEmail = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreatedByPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CouponTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LogoLocation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LogoLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBY = New Xceed.Grid.DataCell()
        Me.DsCoupon1 = New Belbenix.dsCoupon()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1CouponID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1URL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DisplayName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Approved = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApprovedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Price = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Reference = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreatedByFirstName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreatedByLastName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreatedByEmail = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreatedByPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CouponTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LogoLocation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LogoLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBY = New Xceed.Grid.ColumnManagerCell()
        Me.dsCouponTypes = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.ddStatus = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddProfile = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.dgCoupons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditor1.TemplateControl.DropDownControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCoupon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCouponTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem5, Me.MenuItem4, Me.MenuItem1, Me.MenuItem6, Me.MenuItem2})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Flag Selected Coupons As Approved"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Flag Selected Coupons As Unapproved"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "Save All Changes"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "Delete Selected Coupon(s)"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "COUPONS"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(8, 46)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(112, 22)
        Me.dteStartDate.TabIndex = 0
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(156, 46)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(112, 22)
        Me.dteEndDate.TabIndex = 1
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(666, 45)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 5
        Me.cmdRefresh.Text = "Refresh"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(126, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "View Coupons Changed From"
        '
        'daCoupons
        '
        Me.daCoupons.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCoupons.InsertCommand = Me.SqlInsertCommand1
        Me.daCoupons.SelectCommand = Me.SqlSelectCommand1
        Me.daCoupons.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Coupon", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("CouponID", "CouponID"),
            New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"),
            New System.Data.Common.DataColumnMapping("Title", "Title"),
            New System.Data.Common.DataColumnMapping("Descr", "Descr"),
            New System.Data.Common.DataColumnMapping("URL", "URL"),
            New System.Data.Common.DataColumnMapping("Expires", "Expires"),
            New System.Data.Common.DataColumnMapping("Email", "Email"),
            New System.Data.Common.DataColumnMapping("Phone", "Phone"),
            New System.Data.Common.DataColumnMapping("DisplayName", "DisplayName"),
            New System.Data.Common.DataColumnMapping("Address1", "Address1"),
            New System.Data.Common.DataColumnMapping("Address2", "Address2"),
            New System.Data.Common.DataColumnMapping("City", "City"),
            New System.Data.Common.DataColumnMapping("State", "State"),
            New System.Data.Common.DataColumnMapping("Zip", "Zip"),
            New System.Data.Common.DataColumnMapping("Approved", "Approved"),
            New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"),
            New System.Data.Common.DataColumnMapping("Price", "Price"),
            New System.Data.Common.DataColumnMapping("Notes", "Notes"),
            New System.Data.Common.DataColumnMapping("Reference", "Reference"),
            New System.Data.Common.DataColumnMapping("LogoLocation", "LogoLocation"),
            New System.Data.Common.DataColumnMapping("LogoLink", "LogoLink"),
            New System.Data.Common.DataColumnMapping("CreatedByFirstName", "CreatedByFirstName"),
            New System.Data.Common.DataColumnMapping("CreatedByLastName", "CreatedByLastName"),
            New System.Data.Common.DataColumnMapping("CreatedByEmail", "CreatedByEmail"),
            New System.Data.Common.DataColumnMapping("CreatedByPhone", "CreatedByPhone"),
            New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"),
            New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"),
            New System.Data.Common.DataColumnMapping("ChangedBY", "ChangedBY"),
            New System.Data.Common.DataColumnMapping("CouponTypeID", "CouponTypeID")})})
        Me.daCoupons.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@Original_CouponID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CouponID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Expires", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Expires", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Phone", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DisplayName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DisplayName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Address1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Address2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_City", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_State", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Zip", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Approved", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Approved", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ApprovedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ApprovedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Price", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Price", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Price", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Price", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Reference", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Reference", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_LogoLocation", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "LogoLocation", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_LogoLocation", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LogoLocation", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_LogoLink", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "LogoLink", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_LogoLink", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LogoLink", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByFirstName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByFirstName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByFirstName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByFirstName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByLastName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByLastName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByLastName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByLastName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByPhone", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByPhone", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByPhone", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByPhone", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBY", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBY", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CouponTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CouponTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CouponTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CouponTypeID", System.Data.DataRowVersion.Original, Nothing)})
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
            New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"),
            New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NText, 0, "Title"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr"),
            New System.Data.SqlClient.SqlParameter("@URL", System.Data.SqlDbType.NText, 0, "URL"),
            New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.DateTime, 0, "Expires"),
            New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NText, 0, "Email"),
            New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 0, "Phone"),
            New System.Data.SqlClient.SqlParameter("@DisplayName", System.Data.SqlDbType.NVarChar, 0, "DisplayName"),
            New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 0, "Address1"),
            New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 0, "Address2"),
            New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 0, "City"),
            New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 0, "State"),
            New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 0, "Zip"),
            New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 0, "Approved"),
            New System.Data.SqlClient.SqlParameter("@ApprovedBy", System.Data.SqlDbType.NVarChar, 0, "ApprovedBy"),
            New System.Data.SqlClient.SqlParameter("@Price", System.Data.SqlDbType.Float, 0, "Price"),
            New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NText, 0, "Notes"),
            New System.Data.SqlClient.SqlParameter("@Reference", System.Data.SqlDbType.NVarChar, 0, "Reference"),
            New System.Data.SqlClient.SqlParameter("@LogoLocation", System.Data.SqlDbType.NVarChar, 0, "LogoLocation"),
            New System.Data.SqlClient.SqlParameter("@LogoLink", System.Data.SqlDbType.NVarChar, 0, "LogoLink"),
            New System.Data.SqlClient.SqlParameter("@CreatedByFirstName", System.Data.SqlDbType.NVarChar, 0, "CreatedByFirstName"),
            New System.Data.SqlClient.SqlParameter("@CreatedByLastName", System.Data.SqlDbType.NVarChar, 0, "CreatedByLastName"),
            New System.Data.SqlClient.SqlParameter("@CreatedByEmail", System.Data.SqlDbType.NVarChar, 0, "CreatedByEmail"),
            New System.Data.SqlClient.SqlParameter("@CreatedByPhone", System.Data.SqlDbType.NVarChar, 0, "CreatedByPhone"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"),
            New System.Data.SqlClient.SqlParameter("@ChangedBY", System.Data.SqlDbType.NVarChar, 0, "ChangedBY"),
            New System.Data.SqlClient.SqlParameter("@CouponTypeID", System.Data.SqlDbType.Int, 0, "CouponTypeID")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT * FROM Coupon"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"),
            New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NText, 0, "Title"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr"),
            New System.Data.SqlClient.SqlParameter("@URL", System.Data.SqlDbType.NText, 0, "URL"),
            New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.DateTime, 0, "Expires"),
            New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NText, 0, "Email"),
            New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 0, "Phone"),
            New System.Data.SqlClient.SqlParameter("@DisplayName", System.Data.SqlDbType.NVarChar, 0, "DisplayName"),
            New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 0, "Address1"),
            New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 0, "Address2"),
            New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 0, "City"),
            New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 0, "State"),
            New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 0, "Zip"),
            New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 0, "Approved"),
            New System.Data.SqlClient.SqlParameter("@ApprovedBy", System.Data.SqlDbType.NVarChar, 0, "ApprovedBy"),
            New System.Data.SqlClient.SqlParameter("@Price", System.Data.SqlDbType.Float, 0, "Price"),
            New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NText, 0, "Notes"),
            New System.Data.SqlClient.SqlParameter("@Reference", System.Data.SqlDbType.NVarChar, 0, "Reference"),
            New System.Data.SqlClient.SqlParameter("@LogoLocation", System.Data.SqlDbType.NVarChar, 0, "LogoLocation"),
            New System.Data.SqlClient.SqlParameter("@LogoLink", System.Data.SqlDbType.NVarChar, 0, "LogoLink"),
            New System.Data.SqlClient.SqlParameter("@CreatedByFirstName", System.Data.SqlDbType.NVarChar, 0, "CreatedByFirstName"),
            New System.Data.SqlClient.SqlParameter("@CreatedByLastName", System.Data.SqlDbType.NVarChar, 0, "CreatedByLastName"),
            New System.Data.SqlClient.SqlParameter("@CreatedByEmail", System.Data.SqlDbType.NVarChar, 0, "CreatedByEmail"),
            New System.Data.SqlClient.SqlParameter("@CreatedByPhone", System.Data.SqlDbType.NVarChar, 0, "CreatedByPhone"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"),
            New System.Data.SqlClient.SqlParameter("@ChangedBY", System.Data.SqlDbType.NVarChar, 0, "ChangedBY"),
            New System.Data.SqlClient.SqlParameter("@CouponTypeID", System.Data.SqlDbType.Int, 0, "CouponTypeID"),
            New System.Data.SqlClient.SqlParameter("@Original_CouponID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CouponID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Expires", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Expires", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Phone", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DisplayName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DisplayName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Address1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Address2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_City", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_State", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Zip", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Approved", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Approved", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ApprovedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ApprovedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Price", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Price", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Price", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Price", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Reference", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Reference", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_LogoLocation", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "LogoLocation", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_LogoLocation", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LogoLocation", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_LogoLink", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "LogoLink", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_LogoLink", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LogoLink", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByFirstName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByFirstName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByFirstName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByFirstName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByLastName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByLastName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByLastName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByLastName", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CreatedByPhone", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CreatedByPhone", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CreatedByPhone", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedByPhone", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBY", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBY", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_CouponTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CouponTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_CouponTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CouponTypeID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@CouponID", System.Data.SqlDbType.Int, 4, "CouponID")})
        '
        'dgCoupons
        '
        Me.dgCoupons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCoupons.Columns.Add(Me.colCouponID)
        Me.dgCoupons.Columns.Add(Me.colProfileID)
        Me.dgCoupons.Columns.Add(Me.colTitle)
        Me.dgCoupons.Columns.Add(Me.colDescr)
        Me.dgCoupons.Columns.Add(Me.colURL)
        Me.dgCoupons.Columns.Add(Me.colExpires)
        Me.dgCoupons.Columns.Add(Me.colEmail)
        Me.dgCoupons.Columns.Add(Me.colPhone)
        Me.dgCoupons.Columns.Add(Me.colDisplayName)
        Me.dgCoupons.Columns.Add(Me.colAddress1)
        Me.dgCoupons.Columns.Add(Me.colAddress2)
        Me.dgCoupons.Columns.Add(Me.colCity)
        Me.dgCoupons.Columns.Add(Me.colState)
        Me.dgCoupons.Columns.Add(Me.colZip)
        Me.dgCoupons.Columns.Add(Me.colApproved)
        Me.dgCoupons.Columns.Add(Me.colApprovedBy)
        Me.dgCoupons.Columns.Add(Me.colPrice)
        Me.dgCoupons.Columns.Add(Me.colNotes)
        Me.dgCoupons.Columns.Add(Me.colReference)
        Me.dgCoupons.Columns.Add(Me.colCreatedByFirstName)
        Me.dgCoupons.Columns.Add(Me.colCreatedByLastName)
        Me.dgCoupons.Columns.Add(Me.colCreatedByEmail)
        Me.dgCoupons.Columns.Add(Me.colCreatedByPhone)
        Me.dgCoupons.Columns.Add(Me.colCouponTypeID)
        Me.dgCoupons.Columns.Add(Me.colLogoLocation)
        Me.dgCoupons.Columns.Add(Me.colLogoLink)
        Me.dgCoupons.Columns.Add(Me.colDateCreated)
        Me.dgCoupons.Columns.Add(Me.colDateChanged)
        Me.dgCoupons.Columns.Add(Me.colChangedBY)
        Me.dgCoupons.ContextMenu = Me.ContextMenu1
        Me.dgCoupons.DataMember = "Coupon"
        Me.dgCoupons.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCoupons.DataSource = Me.DsCoupon1
        Me.dgCoupons.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCoupons.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCoupons.Location = New System.Drawing.Point(8, 80)
        Me.dgCoupons.Name = "dgCoupons"
        Me.dgCoupons.Size = New System.Drawing.Size(728, 424)
        Me.dgCoupons.TabIndex = 0
        '
        'colCouponID
        '
        Me.colCouponID.ReadOnly = True
        Me.colCouponID.Title = "CouponID"
        Me.colCouponID.VisibleIndex = 14
        Me.colCouponID.Initialize("CouponID")
        '
        'colProfileID
        '
        Me.colProfileID.ReadOnly = True
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 15
        Me.colProfileID.Initialize("ProfileID")
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 3
        Me.colTitle.Width = 346
        Me.colTitle.Initialize("Title")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 333
        Me.colDescr.Initialize("Descr")
        '
        'colURL
        '
        Me.colURL.Title = "URL"
        Me.colURL.VisibleIndex = 5
        Me.colURL.Width = 363
        Me.colURL.Initialize("URL")
        '
        'colExpires
        '
        Me.colExpires.FormatSpecifier = "d"
        Me.colExpires.Title = "Expires"
        Me.colExpires.VisibleIndex = 6
        Me.colExpires.Width = 157
        Me.colExpires.Initialize("Expires")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 7
        Me.colEmail.Width = 273
        Me.colEmail.Initialize("Email")
        '
        'colPhone
        '
        Me.colPhone.Title = "Phone"
        Me.colPhone.VisibleIndex = 8
        Me.colPhone.Width = 177
        Me.colPhone.Initialize("Phone")
        '
        'colDisplayName
        '
        Me.colDisplayName.Title = "Display Name"
        Me.colDisplayName.VisibleIndex = 2
        Me.colDisplayName.Width = 334
        Me.colDisplayName.Initialize("DisplayName")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 9
        Me.colAddress1.Width = 259
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 10
        Me.colAddress2.Width = 234
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 11
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 12
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 13
        Me.colZip.Width = 118
        Me.colZip.Initialize("Zip")
        '
        'colApproved
        '
        Me.colApproved.ReadOnly = True
        Me.colApproved.Title = "Approved"
        Me.colApproved.VisibleIndex = 0
        Me.colApproved.Initialize("Approved")
        '
        'colApprovedBy
        '
        Me.colApprovedBy.ReadOnly = True
        Me.colApprovedBy.Title = "ApprovedBy"
        Me.colApprovedBy.VisibleIndex = 16
        Me.colApprovedBy.Initialize("ApprovedBy")
        '
        'colPrice
        '
        Me.colPrice.FormatSpecifier = "c"
        Me.colPrice.Title = "Price"
        Me.colPrice.VisibleIndex = 17
        Me.colPrice.Width = 123
        Me.colPrice.Initialize("Price")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 18
        Me.colNotes.Width = 452
        Me.colNotes.Initialize("Notes")
        '
        'colReference
        '
        Me.colReference.Title = "Reference"
        Me.colReference.VisibleIndex = 19
        Me.colReference.Initialize("Reference")
        '
        'colCreatedByFirstName
        '
        Me.colCreatedByFirstName.Title = "Created By First Name"
        Me.colCreatedByFirstName.VisibleIndex = 20
        Me.colCreatedByFirstName.Width = 197
        Me.colCreatedByFirstName.Initialize("CreatedByFirstName")
        '
        'colCreatedByLastName
        '
        Me.colCreatedByLastName.Title = "Created By Last Name"
        Me.colCreatedByLastName.VisibleIndex = 21
        Me.colCreatedByLastName.Width = 271
        Me.colCreatedByLastName.Initialize("CreatedByLastName")
        '
        'colCreatedByEmail
        '
        Me.colCreatedByEmail.Title = "Created By Email"
        Me.colCreatedByEmail.VisibleIndex = 22
        Me.colCreatedByEmail.Width = 235
        Me.colCreatedByEmail.Initialize("CreatedByEmail")
        '
        'colCreatedByPhone
        '
        Me.colCreatedByPhone.Title = "Created By Phone"
        Me.colCreatedByPhone.VisibleIndex = 23
        Me.colCreatedByPhone.Width = 184
        Me.colCreatedByPhone.Initialize("CreatedByPhone")
        '
        'colCouponTypeID
        '
        Me.colCouponTypeID.CellEditorDisplayConditions = Xceed.Grid.CellEditorDisplayConditions.Always
        Me.colCouponTypeID.CellEditorManager = Me.ComboBoxEditor1
        Me.colCouponTypeID.CellViewerManager = Me.NumericViewer1
        Me.colCouponTypeID.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.colCouponTypeID.ReadOnly = False
        Me.colCouponTypeID.Title = "Coupon Type"
        Me.colCouponTypeID.VisibleIndex = 1
        Me.colCouponTypeID.Width = 226
        Me.colCouponTypeID.Initialize("CouponTypeID")
        '
        'ComboBoxEditor1
        '
        Me.ComboBoxEditor1.TemplateControl.AllowFreeText = False
        Me.ComboBoxEditor1.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.ComboBoxEditor1.TemplateControl.Columns.AddRange(New Xceed.Editors.ColumnInfo() {New Xceed.Editors.ColumnInfo("CouponType", GetType(String), 296, -1, Xceed.Editors.ColumnSortDirection.None, True)})
        Me.ComboBoxEditor1.TemplateControl.Controls.Add(Me.ComboBoxEditor1.TemplateControl.TextBoxArea)
        Me.ComboBoxEditor1.TemplateControl.DropDownControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEditor1.TemplateControl.Name = ""
        Me.ComboBoxEditor1.TemplateControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        Me.ComboBoxEditor1.TemplateControl.ValueMember = ""
        '
        'colLogoLocation
        '
        Me.colLogoLocation.Title = "Logo Location"
        Me.colLogoLocation.VisibleIndex = 24
        Me.colLogoLocation.Width = 383
        Me.colLogoLocation.Initialize("LogoLocation")
        '
        'colLogoLink
        '
        Me.colLogoLink.Title = "Logo Link"
        Me.colLogoLink.VisibleIndex = 25
        Me.colLogoLink.Width = 322
        Me.colLogoLink.Initialize("LogoLink")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 26
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.ReadOnly = True
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 27
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBY
        '
        Me.colChangedBY.ReadOnly = True
        Me.colChangedBY.Title = "Changed BY"
        Me.colChangedBY.VisibleIndex = 28
        Me.colChangedBY.Initialize("ChangedBY")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CouponID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1URL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Phone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DisplayName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Approved)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApprovedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Price)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Reference)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreatedByFirstName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreatedByLastName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreatedByEmail)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreatedByPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CouponTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LogoLocation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LogoLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBY)
        Me.celldataRowTemplate1CouponID.Initialize("CouponID")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1Title.Initialize("Title")
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        Me.celldataRowTemplate1URL.Initialize("URL")
        Me.celldataRowTemplate1Expires.Initialize("Expires")
        Me.celldataRowTemplate1Email.Initialize("Email")
        Me.celldataRowTemplate1Phone.Initialize("Phone")
        Me.celldataRowTemplate1DisplayName.Initialize("DisplayName")
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        Me.celldataRowTemplate1City.Initialize("City")
        Me.celldataRowTemplate1State.Initialize("State")
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        Me.celldataRowTemplate1Approved.Initialize("Approved")
        Me.celldataRowTemplate1ApprovedBy.Initialize("ApprovedBy")
        Me.celldataRowTemplate1Price.Initialize("Price")
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        Me.celldataRowTemplate1Reference.Initialize("Reference")
        Me.celldataRowTemplate1CreatedByFirstName.Initialize("CreatedByFirstName")
        Me.celldataRowTemplate1CreatedByLastName.Initialize("CreatedByLastName")
        Me.celldataRowTemplate1CreatedByEmail.Initialize("CreatedByEmail")
        Me.celldataRowTemplate1CreatedByPhone.Initialize("CreatedByPhone")
        Me.celldataRowTemplate1CouponTypeID.Initialize("CouponTypeID")
        Me.celldataRowTemplate1LogoLocation.Initialize("LogoLocation")
        Me.celldataRowTemplate1LogoLink.Initialize("LogoLink")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1ChangedBY.Initialize("ChangedBY")
        '
        'DsCoupon1
        '
        Me.DsCoupon1.DataSetName = "dsCoupon"
        Me.DsCoupon1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCoupon1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CouponID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1URL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Phone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DisplayName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Approved)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApprovedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Price)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Reference)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreatedByFirstName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreatedByLastName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreatedByEmail)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreatedByPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CouponTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LogoLocation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LogoLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBY)
        Me.cellColumnManagerRow1CouponID.Initialize("CouponID")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1Title.Initialize("Title")
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        Me.cellColumnManagerRow1URL.Initialize("URL")
        Me.cellColumnManagerRow1Expires.Initialize("Expires")
        Me.cellColumnManagerRow1Email.Initialize("Email")
        Me.cellColumnManagerRow1Phone.Initialize("Phone")
        Me.cellColumnManagerRow1DisplayName.Initialize("DisplayName")
        Me.cellColumnManagerRow1Address1.Initialize("Address1")
        Me.cellColumnManagerRow1Address2.Initialize("Address2")
        Me.cellColumnManagerRow1City.Initialize("City")
        Me.cellColumnManagerRow1State.Initialize("State")
        Me.cellColumnManagerRow1Zip.Initialize("Zip")
        Me.cellColumnManagerRow1Approved.Initialize("Approved")
        Me.cellColumnManagerRow1ApprovedBy.Initialize("ApprovedBy")
        Me.cellColumnManagerRow1Price.Initialize("Price")
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        Me.cellColumnManagerRow1Reference.Initialize("Reference")
        Me.cellColumnManagerRow1CreatedByFirstName.Initialize("CreatedByFirstName")
        Me.cellColumnManagerRow1CreatedByLastName.Initialize("CreatedByLastName")
        Me.cellColumnManagerRow1CreatedByEmail.Initialize("CreatedByEmail")
        Me.cellColumnManagerRow1CreatedByPhone.Initialize("CreatedByPhone")
        Me.cellColumnManagerRow1CouponTypeID.Initialize("CouponTypeID")
        Me.cellColumnManagerRow1LogoLocation.Initialize("LogoLocation")
        Me.cellColumnManagerRow1LogoLink.Initialize("LogoLink")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1ChangedBY.Initialize("ChangedBY")
        '
        'dsCouponTypes
        '
        Me.dsCouponTypes.DataSetName = "NewDataSet"
        Me.dsCouponTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "CouponType"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "CouponType"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "CouponTypeID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'ddStatus
        '
        Me.ddStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddStatus.FormattingEnabled = True
        Me.ddStatus.Items.AddRange(New Object() {"Any Status", "Approved", "Unapproved"})
        Me.ddStatus.Location = New System.Drawing.Point(274, 46)
        Me.ddStatus.Name = "ddStatus"
        Me.ddStatus.Size = New System.Drawing.Size(111, 22)
        Me.ddStatus.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Status"
        '
        'ddProfile
        '
        Me.ddProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfile.FormattingEnabled = True
        Me.ddProfile.Location = New System.Drawing.Point(391, 46)
        Me.ddProfile.Name = "ddProfile"
        Me.ddProfile.Size = New System.Drawing.Size(269, 22)
        Me.ddProfile.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(388, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Profile"
        '
        'frmCoupons
        '
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddProfile)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ddStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgCoupons)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCoupons"
        Me.Text = "Coupons"
        CType(Me.dgCoupons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditor1.TemplateControl.DropDownControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCoupon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCouponTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
