<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsItemInsert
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

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtMaxItemsAvail As System.Windows.Forms.TextBox
    Friend WithEvents chkSponsorship As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFlatFee As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseprice As System.Windows.Forms.TextBox
    Friend WithEvents chkPublicItem As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAttendeesPerItem As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPriceDescr As System.Windows.Forms.TextBox
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNewPrice As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents daRevenueItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsRevenueItemPickList1 As dsRevenueItemPickList
    Friend WithEvents txtEventID As System.Windows.Forms.TextBox
    Friend WithEvents label123 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblEventName As System.Windows.Forms.Label
    Friend WithEvents dteInvoiceDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMembersOnly As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents grpAffiliations As System.Windows.Forms.GroupBox
    Private WithEvents dgAffCodes As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents ddAffCodes As System.Windows.Forms.ComboBox
    Friend WithEvents chkRestrictForAffiliations As System.Windows.Forms.CheckBox
    Friend WithEvents dsAffCodes As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpExpireDates As System.Windows.Forms.GroupBox
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAsTeaser As System.Windows.Forms.CheckBox
    Friend WithEvents txtTeaserMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpTeaser As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRestrictedMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventsItemInsert))
        Me.chkMembersOnly = New System.Windows.Forms.CheckBox()
        Me.chkSponsorship = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteInvoiceDateDue = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtMaxItemsAvail = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkPublicItem = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAttendeesPerItem = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPriceDescr = New System.Windows.Forms.TextBox()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBaseprice = New System.Windows.Forms.TextBox()
        Me.txtFlatFee = New System.Windows.Forms.TextBox()
        Me.chkTaxable = New System.Windows.Forms.CheckBox()
        Me.cmdNewPrice = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.label123 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grpAffiliations = New System.Windows.Forms.GroupBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.dgAffCodes = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.ddAffCodes = New System.Windows.Forms.ComboBox()
        Me.chkRestrictForAffiliations = New System.Windows.Forms.CheckBox()
        Me.dsAffCodes = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpExpireDates = New System.Windows.Forms.GroupBox()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.chkShowAsTeaser = New System.Windows.Forms.CheckBox()
        Me.txtTeaserMessage = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpTeaser = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRestrictedMessage = New System.Windows.Forms.TextBox()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpAffiliations.SuspendLayout()
        CType(Me.dgAffCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAffCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExpireDates.SuspendLayout()
        Me.grpTeaser.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkMembersOnly
        '
        Me.chkMembersOnly.AutoSize = True
        Me.chkMembersOnly.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMembersOnly.Location = New System.Drawing.Point(15, 369)
        Me.chkMembersOnly.Name = "chkMembersOnly"
        Me.chkMembersOnly.Size = New System.Drawing.Size(190, 18)
        Me.chkMembersOnly.TabIndex = 10
        Me.chkMembersOnly.Text = "Restrict For Members Only"
        '
        'chkSponsorship
        '
        Me.chkSponsorship.AutoSize = True
        Me.chkSponsorship.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSponsorship.Location = New System.Drawing.Point(15, 224)
        Me.chkSponsorship.Name = "chkSponsorship"
        Me.chkSponsorship.Size = New System.Drawing.Size(137, 18)
        Me.chkSponsorship.TabIndex = 7
        Me.chkSponsorship.Text = "Sponsorship Item"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 14)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Invoice Date Due:"
        '
        'dteInvoiceDateDue
        '
        Me.dteInvoiceDateDue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteInvoiceDateDue.Location = New System.Drawing.Point(160, 141)
        Me.dteInvoiceDateDue.Name = "dteInvoiceDateDue"
        Me.dteInvoiceDateDue.Size = New System.Drawing.Size(107, 22)
        Me.dteInvoiceDateDue.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(137, 14)
        Me.Label29.TabIndex = 89
        Me.Label29.Text = "Max Items Available:"
        '
        'txtMaxItemsAvail
        '
        Me.txtMaxItemsAvail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxItemsAvail.Location = New System.Drawing.Point(160, 113)
        Me.txtMaxItemsAvail.Name = "txtMaxItemsAvail"
        Me.txtMaxItemsAvail.Size = New System.Drawing.Size(53, 22)
        Me.txtMaxItemsAvail.TabIndex = 3
        Me.txtMaxItemsAvail.Text = "0"
        Me.txtMaxItemsAvail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 14)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Description:"
        '
        'chkPublicItem
        '
        Me.chkPublicItem.AutoSize = True
        Me.chkPublicItem.Checked = True
        Me.chkPublicItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPublicItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPublicItem.Location = New System.Drawing.Point(15, 200)
        Me.chkPublicItem.Name = "chkPublicItem"
        Me.chkPublicItem.Size = New System.Drawing.Size(95, 18)
        Me.chkPublicItem.TabIndex = 6
        Me.chkPublicItem.Text = "Public Item"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 14)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "Attendees Per Item:"
        '
        'txtAttendeesPerItem
        '
        Me.txtAttendeesPerItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttendeesPerItem.Location = New System.Drawing.Point(160, 85)
        Me.txtAttendeesPerItem.Name = "txtAttendeesPerItem"
        Me.txtAttendeesPerItem.Size = New System.Drawing.Size(53, 22)
        Me.txtAttendeesPerItem.TabIndex = 2
        Me.txtAttendeesPerItem.Text = "1"
        Me.txtAttendeesPerItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 14)
        Me.Label18.TabIndex = 80
        Me.Label18.Text = "Revenue Item:"
        '
        'txtPriceDescr
        '
        Me.txtPriceDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPriceDescr.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceDescr.Location = New System.Drawing.Point(160, 57)
        Me.txtPriceDescr.MaxLength = 254
        Me.txtPriceDescr.Name = "txtPriceDescr"
        Me.txtPriceDescr.Size = New System.Drawing.Size(503, 22)
        Me.txtPriceDescr.TabIndex = 1
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddRevenueItem.Location = New System.Drawing.Point(160, 29)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(503, 22)
        Me.ddRevenueItem.TabIndex = 0
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsRevenueItemPickList1
        '
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitPrice.Location = New System.Drawing.Point(160, 170)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(107, 22)
        Me.txtUnitPrice.TabIndex = 5
        Me.txtUnitPrice.Text = "0.00"
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtBaseprice)
        Me.GroupBox2.Controls.Add(Me.txtFlatFee)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(410, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(253, 104)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Advanced Pricing (not common)"
        Me.GroupBox2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 14)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Flat Fee"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 14)
        Me.Label14.TabIndex = 78
        Me.Label14.Text = "Base Price"
        '
        'txtBaseprice
        '
        Me.txtBaseprice.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseprice.Location = New System.Drawing.Point(124, 21)
        Me.txtBaseprice.Name = "txtBaseprice"
        Me.txtBaseprice.Size = New System.Drawing.Size(110, 22)
        Me.txtBaseprice.TabIndex = 0
        Me.txtBaseprice.Text = "0.00"
        Me.txtBaseprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFlatFee
        '
        Me.txtFlatFee.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlatFee.Location = New System.Drawing.Point(124, 49)
        Me.txtFlatFee.Name = "txtFlatFee"
        Me.txtFlatFee.Size = New System.Drawing.Size(110, 22)
        Me.txtFlatFee.TabIndex = 1
        Me.txtFlatFee.Text = "0.00"
        Me.txtFlatFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTaxable
        '
        Me.chkTaxable.AutoSize = True
        Me.chkTaxable.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaxable.Location = New System.Drawing.Point(160, 198)
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.Size = New System.Drawing.Size(75, 18)
        Me.chkTaxable.TabIndex = 2
        Me.chkTaxable.Text = "Taxable"
        '
        'cmdNewPrice
        '
        Me.cmdNewPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNewPrice.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewPrice.Location = New System.Drawing.Point(15, 690)
        Me.cmdNewPrice.Name = "cmdNewPrice"
        Me.cmdNewPrice.Size = New System.Drawing.Size(73, 23)
        Me.cmdNewPrice.TabIndex = 14
        Me.cmdNewPrice.Text = "Save"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(94, 690)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(73, 23)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "Close"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 92
        '
        'daRevenueItemPickList
        '
        Me.daRevenueItemPickList.DeleteCommand = Me.SqlCommand2
        Me.daRevenueItemPickList.InsertCommand = Me.SqlCommand3
        Me.daRevenueItemPickList.SelectCommand = Me.SqlCommand4
        Me.daRevenueItemPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        Me.daRevenueItemPickList.UpdateCommand = Me.SqlCommand5
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "DELETE FROM RevenueItems WHERE (ItemNum = @Original_ItemNum) AND (ItemName = @Ori" & _
    "ginal_ItemName OR @Original_ItemName IS NULL AND ItemName IS NULL)"
        Me.SqlCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlCommand3
        '
        Me.SqlCommand3.CommandText = "INSERT INTO RevenueItems(ItemName) VALUES (@ItemName); SELECT ItemNum, ItemName " & _
    "FROM RevenueItems WHERE (ItemNum = @@IDENTITY)"
        Me.SqlCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName")})
        '
        'SqlCommand4
        '
        Me.SqlCommand4.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlCommand4.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand5
        '
        Me.SqlCommand5.CommandText = resources.GetString("SqlCommand5.CommandText")
        Me.SqlCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName"), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum")})
        '
        'txtEventID
        '
        Me.txtEventID.BackColor = System.Drawing.SystemColors.Control
        Me.txtEventID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEventID.Location = New System.Drawing.Point(579, 1)
        Me.txtEventID.Name = "txtEventID"
        Me.txtEventID.ReadOnly = True
        Me.txtEventID.Size = New System.Drawing.Size(84, 22)
        Me.txtEventID.TabIndex = 0
        Me.txtEventID.Visible = False
        '
        'label123
        '
        Me.label123.AutoSize = True
        Me.label123.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label123.Location = New System.Drawing.Point(12, 42)
        Me.label123.Name = "label123"
        Me.label123.Size = New System.Drawing.Size(0, 14)
        Me.label123.TabIndex = 93
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'lblEventName
        '
        Me.lblEventName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventName.Location = New System.Drawing.Point(12, 4)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(561, 19)
        Me.lblEventName.TabIndex = 95
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 14)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Unit Price:"
        '
        'grpAffiliations
        '
        Me.grpAffiliations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAffiliations.Controls.Add(Me.cmdRemove)
        Me.grpAffiliations.Controls.Add(Me.dgAffCodes)
        Me.grpAffiliations.Controls.Add(Me.cmdAdd)
        Me.grpAffiliations.Controls.Add(Me.ddAffCodes)
        Me.grpAffiliations.Enabled = False
        Me.grpAffiliations.Location = New System.Drawing.Point(15, 417)
        Me.grpAffiliations.Name = "grpAffiliations"
        Me.grpAffiliations.Size = New System.Drawing.Size(648, 148)
        Me.grpAffiliations.TabIndex = 12
        Me.grpAffiliations.TabStop = False
        Me.grpAffiliations.Text = "The following affiliations are granted access to this event item:"
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(562, 20)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'dgAffCodes
        '
        Me.dgAffCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAffCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgAffCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgAffCodes.Location = New System.Drawing.Point(6, 49)
        Me.dgAffCodes.Name = "dgAffCodes"
        Me.dgAffCodes.ReadOnly = True
        Me.dgAffCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAffCodes.Size = New System.Drawing.Size(636, 93)
        Me.dgAffCodes.TabIndex = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(479, 20)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'ddAffCodes
        '
        Me.ddAffCodes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAffCodes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAffCodes.Location = New System.Drawing.Point(6, 21)
        Me.ddAffCodes.Name = "ddAffCodes"
        Me.ddAffCodes.Size = New System.Drawing.Size(467, 22)
        Me.ddAffCodes.TabIndex = 0
        '
        'chkRestrictForAffiliations
        '
        Me.chkRestrictForAffiliations.AutoSize = True
        Me.chkRestrictForAffiliations.Location = New System.Drawing.Point(15, 393)
        Me.chkRestrictForAffiliations.Name = "chkRestrictForAffiliations"
        Me.chkRestrictForAffiliations.Size = New System.Drawing.Size(170, 18)
        Me.chkRestrictForAffiliations.TabIndex = 11
        Me.chkRestrictForAffiliations.Text = "Restrict For Affiliations:"
        '
        'dsAffCodes
        '
        Me.dsAffCodes.DataSetName = "NewDataSet"
        Me.dsAffCodes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AffCode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 352)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 14)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Event Item Restrictions"
        '
        'grpExpireDates
        '
        Me.grpExpireDates.Controls.Add(Me.dteEndDate)
        Me.grpExpireDates.Controls.Add(Me.dteStartDate)
        Me.grpExpireDates.Controls.Add(Me.Label5)
        Me.grpExpireDates.Controls.Add(Me.Label4)
        Me.grpExpireDates.Enabled = False
        Me.grpExpireDates.Location = New System.Drawing.Point(16, 273)
        Me.grpExpireDates.Name = "grpExpireDates"
        Me.grpExpireDates.Size = New System.Drawing.Size(274, 76)
        Me.grpExpireDates.TabIndex = 9
        Me.grpExpireDates.TabStop = False
        Me.grpExpireDates.Text = "Expires Dates:"
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(144, 39)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(107, 22)
        Me.dteEndDate.TabIndex = 1
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(144, 14)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(107, 22)
        Me.dteStartDate.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "End Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Start Date"
        '
        'chkExpires
        '
        Me.chkExpires.AutoSize = True
        Me.chkExpires.Location = New System.Drawing.Point(15, 249)
        Me.chkExpires.Name = "chkExpires"
        Me.chkExpires.Size = New System.Drawing.Size(72, 18)
        Me.chkExpires.TabIndex = 8
        Me.chkExpires.Text = "Expires"
        Me.chkExpires.UseVisualStyleBackColor = True
        '
        'chkShowAsTeaser
        '
        Me.chkShowAsTeaser.AutoSize = True
        Me.chkShowAsTeaser.Checked = True
        Me.chkShowAsTeaser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAsTeaser.Location = New System.Drawing.Point(6, 21)
        Me.chkShowAsTeaser.Name = "chkShowAsTeaser"
        Me.chkShowAsTeaser.Size = New System.Drawing.Size(227, 18)
        Me.chkShowAsTeaser.TabIndex = 0
        Me.chkShowAsTeaser.Text = "Show Restricted Item As Teaser"
        Me.chkShowAsTeaser.UseVisualStyleBackColor = True
        '
        'txtTeaserMessage
        '
        Me.txtTeaserMessage.Location = New System.Drawing.Point(138, 45)
        Me.txtTeaserMessage.Name = "txtTeaserMessage"
        Me.txtTeaserMessage.Size = New System.Drawing.Size(491, 22)
        Me.txtTeaserMessage.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 14)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Teaser Message:"
        '
        'grpTeaser
        '
        Me.grpTeaser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTeaser.Controls.Add(Me.Label7)
        Me.grpTeaser.Controls.Add(Me.txtRestrictedMessage)
        Me.grpTeaser.Controls.Add(Me.chkShowAsTeaser)
        Me.grpTeaser.Controls.Add(Me.Label6)
        Me.grpTeaser.Controls.Add(Me.txtTeaserMessage)
        Me.grpTeaser.Enabled = False
        Me.grpTeaser.Location = New System.Drawing.Point(16, 571)
        Me.grpTeaser.Name = "grpTeaser"
        Me.grpTeaser.Size = New System.Drawing.Size(647, 113)
        Me.grpTeaser.TabIndex = 13
        Me.grpTeaser.TabStop = False
        Me.grpTeaser.Text = "Restriction Teaser"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 14)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Restricted Message:"
        '
        'txtRestrictedMessage
        '
        Me.txtRestrictedMessage.Location = New System.Drawing.Point(138, 73)
        Me.txtRestrictedMessage.Name = "txtRestrictedMessage"
        Me.txtRestrictedMessage.Size = New System.Drawing.Size(491, 22)
        Me.txtRestrictedMessage.TabIndex = 104
        '
        'frmEventsItemInsert
        '
        Me.ClientSize = New System.Drawing.Size(674, 718)
        Me.Controls.Add(Me.grpTeaser)
        Me.Controls.Add(Me.chkExpires)
        Me.Controls.Add(Me.chkTaxable)
        Me.Controls.Add(Me.grpExpireDates)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpAffiliations)
        Me.Controls.Add(Me.chkRestrictForAffiliations)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.chkMembersOnly)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.chkSponsorship)
        Me.Controls.Add(Me.dteInvoiceDateDue)
        Me.Controls.Add(Me.chkPublicItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEventID)
        Me.Controls.Add(Me.label123)
        Me.Controls.Add(Me.txtMaxItemsAvail)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtAttendeesPerItem)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdNewPrice)
        Me.Controls.Add(Me.txtPriceDescr)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.Label18)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEventsItemInsert"
        Me.Text = "New Event Item"
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpAffiliations.ResumeLayout(False)
        CType(Me.dgAffCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAffCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExpireDates.ResumeLayout(False)
        Me.grpExpireDates.PerformLayout()
        Me.grpTeaser.ResumeLayout(False)
        Me.grpTeaser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
