Partial Class frmEventSignUpInsert
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventSignUpInsert))
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblFName = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLName = New System.Windows.Forms.Label()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.txtLName = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtExt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.txtEventName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsOrgPickList1 = New Belbenix.dsOrgPickList()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.daOrgPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsEventItemPickList1 = New Belbenix.dsEventItemPickList()
        Me.daEventItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.grpBillingContact = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteSignUpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddRelatedProfiles = New System.Windows.Forms.ComboBox()
        Me.DsRelatedProfilesPickList1 = New Belbenix.dsRelatedProfilesPickList()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkEmailAttendee = New System.Windows.Forms.CheckBox()
        Me.chkEmailAssoc = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rdoInd = New System.Windows.Forms.RadioButton()
        Me.rdoOrg = New System.Windows.Forms.RadioButton()
        Me.daProfileRelations = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgEventItems = New Xceed.Grid.GridControl()
        Me.Column1 = New Xceed.Grid.Column()
        Me.Column4 = New Xceed.Grid.Column()
        Me.Column5 = New Xceed.Grid.Column()
        Me.colEventPriceID = New Xceed.Grid.DataBoundColumn()
        Me.colEventID = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAttendeesForItem = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colIsSponsorShip = New Xceed.Grid.DataBoundColumn()
        Me.colMaxItemsAvail = New Xceed.Grid.DataBoundColumn()
        Me.Column2 = New Xceed.Grid.Column()
        Me.Column3 = New Xceed.Grid.Column()
        Me.Column6 = New Xceed.Grid.Column()
        Me.Column7 = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Select2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Price2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Quantity2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventPriceID3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventID3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AttendeesForItem3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsSponsorShip3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MaxItemsAvail3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EstNumberOfAttendees2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column63 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column7 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Select2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Price2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Quantity2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventPriceID3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventID3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AttendeesForItem3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsSponsorShip3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MaxItemsAvail3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EstNumberOfAttendees2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column63 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column7 = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.DsEventsPaymentTypePickList1 = New Belbenix.dsEventsPaymentTypePickList()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCheckNum = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkComp = New System.Windows.Forms.CheckBox()
        Me.chkDoNotInvoice = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoPayAdvanceCreditCard = New System.Windows.Forms.RadioButton()
        Me.rdoPayAdvance = New System.Windows.Forms.RadioButton()
        Me.rdoPayInvoice = New System.Windows.Forms.RadioButton()
        Me.rdoPayDoor = New System.Windows.Forms.RadioButton()
        Me.chkPaid = New System.Windows.Forms.CheckBox()
        Me.chkAttended = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventPriceID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AttendeesForItem = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsSponsorShip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MaxItemsAvail = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column6 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventPriceID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AttendeesForItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsSponsorShip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MaxItemsAvail = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column6 = New Xceed.Grid.ColumnManagerCell()
        Me.daPaymentType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.chkCreateInvoice = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cellColumnManagerRow1Select = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Select = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Price = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Price = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Quantity = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EventPriceID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EventPriceID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EventID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EventID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ItemNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UnitPrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UnitPrice1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BasePrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BasePrice1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1FlatFee1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FlatFee1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AttendeesForItem1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AttendeesForItem1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Taxable1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Taxable1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsPublic1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsPublic1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsSponsorShip1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsSponsorShip1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1MaxItemsAvail1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1MaxItemsAvail1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EstNumberOfAttendees = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EstNumberOfAttendees = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column61 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column61 = New Xceed.Grid.DataCell()
        Me.chkSendSignUpConfirmation = New System.Windows.Forms.CheckBox()
        Me.cellColumnManagerRow1Select1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Select1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Price1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Price1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Quantity1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Quantity1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EventPriceID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EventPriceID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EventID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EventID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ItemNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ItemNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UnitPrice2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UnitPrice2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BasePrice2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BasePrice2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1FlatFee2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FlatFee2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AttendeesForItem2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AttendeesForItem2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Taxable2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Taxable2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsPublic2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsPublic2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsSponsorShip2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsSponsorShip2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1MaxItemsAvail2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1MaxItemsAvail2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Amount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Amount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EstNumberOfAttendees1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EstNumberOfAttendees1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column62 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column62 = New Xceed.Grid.DataCell()
        Me.cmdCancel = New System.Windows.Forms.Button()
        CType(Me.DsOrgPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEventItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBillingContact.SuspendLayout()
        CType(Me.DsRelatedProfilesPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgEventItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DsEventsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.Location = New System.Drawing.Point(212, 83)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(544, 15)
        Me.txtProfileName.TabIndex = 63
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(100, 80)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 0
        Me.cmdProfileLookUp.Text = "..."
        '
        'lblProfileID
        '
        Me.lblProfileID.Location = New System.Drawing.Point(12, 64)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Size = New System.Drawing.Size(64, 16)
        Me.lblProfileID.TabIndex = 61
        Me.lblProfileID.Text = "Profile ID"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(12, 80)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(88, 22)
        Me.txtProfileID.TabIndex = 1
        Me.txtProfileID.Text = "0"
        '
        'txtZipExt
        '
        Me.txtZipExt.Location = New System.Drawing.Point(344, 244)
        Me.txtZipExt.MaxLength = 10
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(48, 22)
        Me.txtZipExt.TabIndex = 10
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(229, 244)
        Me.txtZip.MaxLength = 50
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(109, 22)
        Me.txtZip.TabIndex = 9
        '
        'ddState
        '
        Me.ddState.Location = New System.Drawing.Point(141, 244)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(80, 22)
        Me.ddState.TabIndex = 8
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(13, 244)
        Me.txtCity.MaxLength = 254
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(112, 22)
        Me.txtCity.TabIndex = 7
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(13, 148)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress1.TabIndex = 113
        Me.lblAddress1.Text = "Address 1"
        '
        'lblAddress2
        '
        Me.lblAddress2.Location = New System.Drawing.Point(13, 188)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress2.TabIndex = 112
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(13, 204)
        Me.txtAddress2.MaxLength = 254
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(379, 22)
        Me.txtAddress2.TabIndex = 6
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(13, 164)
        Me.txtAddress1.MaxLength = 254
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(379, 22)
        Me.txtAddress1.TabIndex = 5
        '
        'lblFName
        '
        Me.lblFName.Location = New System.Drawing.Point(69, 108)
        Me.lblFName.Name = "lblFName"
        Me.lblFName.Size = New System.Drawing.Size(144, 16)
        Me.lblFName.TabIndex = 111
        Me.lblFName.Text = "First Name"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(229, 228)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(109, 16)
        Me.lblZip.TabIndex = 110
        Me.lblZip.Text = "Zip/Postal Code"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(13, 228)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(64, 16)
        Me.lblCity.TabIndex = 109
        Me.lblCity.Text = "City"
        '
        'lblZipExt
        '
        Me.lblZipExt.Location = New System.Drawing.Point(344, 228)
        Me.lblZipExt.Name = "lblZipExt"
        Me.lblZipExt.Size = New System.Drawing.Size(64, 16)
        Me.lblZipExt.TabIndex = 108
        Me.lblZipExt.Text = "Zip Ext"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(141, 228)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(86, 16)
        Me.lblState.TabIndex = 107
        Me.lblState.Text = "State/Prov"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(683, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Suffix"
        '
        'lblLName
        '
        Me.lblLName.Location = New System.Drawing.Point(411, 108)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Size = New System.Drawing.Size(176, 16)
        Me.lblLName.TabIndex = 105
        Me.lblLName.Text = "Last Name"
        '
        'lblPrefix
        '
        Me.lblPrefix.Location = New System.Drawing.Point(13, 108)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(48, 16)
        Me.lblPrefix.TabIndex = 104
        Me.lblPrefix.Text = "Prefix"
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(13, 124)
        Me.txtPrefix.MaxLength = 50
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(48, 22)
        Me.txtPrefix.TabIndex = 1
        '
        'txtFName
        '
        Me.txtFName.Location = New System.Drawing.Point(69, 124)
        Me.txtFName.MaxLength = 254
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(323, 22)
        Me.txtFName.TabIndex = 2
        '
        'txtSuffix
        '
        Me.txtSuffix.Location = New System.Drawing.Point(683, 124)
        Me.txtSuffix.MaxLength = 50
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(56, 22)
        Me.txtSuffix.TabIndex = 4
        '
        'txtLName
        '
        Me.txtLName.Location = New System.Drawing.Point(411, 124)
        Me.txtLName.MaxLength = 254
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(264, 22)
        Me.txtLName.TabIndex = 3
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(411, 164)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(264, 22)
        Me.txtPhone.TabIndex = 11
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(411, 204)
        Me.txtEmail.MaxLength = 254
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(184, 22)
        Me.txtEmail.TabIndex = 13
        '
        'txtExt
        '
        Me.txtExt.Location = New System.Drawing.Point(683, 164)
        Me.txtExt.MaxLength = 50
        Me.txtExt.Name = "txtExt"
        Me.txtExt.Size = New System.Drawing.Size(56, 22)
        Me.txtExt.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(411, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Phone Number"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(411, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 16)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "E-mail"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(683, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 16)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "Ext"
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComments.Location = New System.Drawing.Point(8, 24)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(758, 285)
        Me.txtComments.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 16)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = "Comments"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 16)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "CREATE A NEW EVENT SIGN UP:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(10, 506)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(92, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'txtEventID
        '
        Me.txtEventID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEventID.Location = New System.Drawing.Point(691, 21)
        Me.txtEventID.Name = "txtEventID"
        Me.txtEventID.ReadOnly = True
        Me.txtEventID.Size = New System.Drawing.Size(100, 22)
        Me.txtEventID.TabIndex = 132
        Me.txtEventID.Text = "0"
        Me.txtEventID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEventName
        '
        Me.txtEventName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEventName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEventName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEventName.Location = New System.Drawing.Point(15, 24)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.ReadOnly = True
        Me.txtEventName.Size = New System.Drawing.Size(600, 15)
        Me.txtEventName.TabIndex = 134
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(621, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "Event ID"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'DsOrgPickList1
        '
        Me.DsOrgPickList1.DataSetName = "dsOrgPickList"
        Me.DsOrgPickList1.EnforceConstraints = False
        Me.DsOrgPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsOrgPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(132, 80)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(48, 23)
        Me.cmdNone.TabIndex = 3
        Me.cmdNone.Text = "None"
        '
        'daOrgPickList
        '
        Me.daOrgPickList.DeleteCommand = Me.SqlDeleteCommand1
        Me.daOrgPickList.InsertCommand = Me.SqlInsertCommand1
        Me.daOrgPickList.SelectCommand = Me.SqlSelectCommand1
        Me.daOrgPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("ASF", "ASF")})})
        Me.daOrgPickList.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM Profile WHERE (ProfileId = @Original_ProfileId) AND (ASF = @Original_" & _
    "ASF OR @Original_ASF IS NULL AND ASF IS NULL)"
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ASF", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ASF", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO Profile(ASF) VALUES (@ASF); SELECT ProfileId, ASF FROM Profile WHERE " & _
    "(ProfileId = @@IDENTITY)"
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ProfileId, ASF FROM Profile"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF"), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ASF", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ASF", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId")})
        '
        'DsEventItemPickList1
        '
        Me.DsEventItemPickList1.DataSetName = "dsEventItemPickList"
        Me.DsEventItemPickList1.EnforceConstraints = False
        Me.DsEventItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEventItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daEventItemPickList
        '
        Me.daEventItemPickList.DeleteCommand = Me.SqlDeleteCommand2
        Me.daEventItemPickList.InsertCommand = Me.SqlInsertCommand2
        Me.daEventItemPickList.SelectCommand = Me.SqlSelectCommand2
        Me.daEventItemPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventPrice", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventPriceID", "EventPriceID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("AttendeesForItem", "AttendeesForItem"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("IsSponsorShip", "IsSponsorShip"), New System.Data.Common.DataColumnMapping("MaxItemsAvail", "MaxItemsAvail")})})
        Me.daEventItemPickList.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_EventPriceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventPriceID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AttendeesForItem", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AttendeesForItem", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BasePrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BasePrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FlatFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatFee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsSponsorShip", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsSponsorShip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaxItemsAvail", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxItemsAvail", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Taxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Taxable", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UnitPrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventID", System.Data.SqlDbType.Int, 4, "EventID"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Float, 8, "UnitPrice"), New System.Data.SqlClient.SqlParameter("@BasePrice", System.Data.SqlDbType.Float, 8, "BasePrice"), New System.Data.SqlClient.SqlParameter("@FlatFee", System.Data.SqlDbType.Float, 8, "FlatFee"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@AttendeesForItem", System.Data.SqlDbType.Int, 4, "AttendeesForItem"), New System.Data.SqlClient.SqlParameter("@Taxable", System.Data.SqlDbType.Bit, 1, "Taxable"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@IsSponsorShip", System.Data.SqlDbType.Bit, 1, "IsSponsorShip"), New System.Data.SqlClient.SqlParameter("@MaxItemsAvail", System.Data.SqlDbType.Int, 4, "MaxItemsAvail")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT EventPriceID, EventID, DateCreated, DateChanged, ItemNum, UnitPrice, BaseP" & _
    "rice, FlatFee, Descr, AttendeesForItem, Taxable, IsPublic, IsSponsorShip, MaxIte" & _
    "msAvail FROM EventPrice"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventID", System.Data.SqlDbType.Int, 4, "EventID"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Float, 8, "UnitPrice"), New System.Data.SqlClient.SqlParameter("@BasePrice", System.Data.SqlDbType.Float, 8, "BasePrice"), New System.Data.SqlClient.SqlParameter("@FlatFee", System.Data.SqlDbType.Float, 8, "FlatFee"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@AttendeesForItem", System.Data.SqlDbType.Int, 4, "AttendeesForItem"), New System.Data.SqlClient.SqlParameter("@Taxable", System.Data.SqlDbType.Bit, 1, "Taxable"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@IsSponsorShip", System.Data.SqlDbType.Bit, 1, "IsSponsorShip"), New System.Data.SqlClient.SqlParameter("@MaxItemsAvail", System.Data.SqlDbType.Int, 4, "MaxItemsAvail"), New System.Data.SqlClient.SqlParameter("@Original_EventPriceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventPriceID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AttendeesForItem", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AttendeesForItem", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BasePrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BasePrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FlatFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatFee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsSponsorShip", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsSponsorShip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaxItemsAvail", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxItemsAvail", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Taxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Taxable", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UnitPrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@EventPriceID", System.Data.SqlDbType.Int, 4, "EventPriceID")})
        '
        'grpBillingContact
        '
        Me.grpBillingContact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBillingContact.Controls.Add(Me.Label11)
        Me.grpBillingContact.Controls.Add(Me.txtTitle)
        Me.grpBillingContact.Controls.Add(Me.Label10)
        Me.grpBillingContact.Controls.Add(Me.dteSignUpDate)
        Me.grpBillingContact.Controls.Add(Me.Label25)
        Me.grpBillingContact.Controls.Add(Me.Label5)
        Me.grpBillingContact.Controls.Add(Me.ddRelatedProfiles)
        Me.grpBillingContact.Controls.Add(Me.txtZipExt)
        Me.grpBillingContact.Controls.Add(Me.txtZip)
        Me.grpBillingContact.Controls.Add(Me.ddState)
        Me.grpBillingContact.Controls.Add(Me.txtCity)
        Me.grpBillingContact.Controls.Add(Me.lblAddress1)
        Me.grpBillingContact.Controls.Add(Me.lblAddress2)
        Me.grpBillingContact.Controls.Add(Me.txtAddress2)
        Me.grpBillingContact.Controls.Add(Me.txtAddress1)
        Me.grpBillingContact.Controls.Add(Me.lblFName)
        Me.grpBillingContact.Controls.Add(Me.lblZip)
        Me.grpBillingContact.Controls.Add(Me.lblCity)
        Me.grpBillingContact.Controls.Add(Me.lblZipExt)
        Me.grpBillingContact.Controls.Add(Me.lblState)
        Me.grpBillingContact.Controls.Add(Me.Label2)
        Me.grpBillingContact.Controls.Add(Me.lblLName)
        Me.grpBillingContact.Controls.Add(Me.lblPrefix)
        Me.grpBillingContact.Controls.Add(Me.txtPrefix)
        Me.grpBillingContact.Controls.Add(Me.txtFName)
        Me.grpBillingContact.Controls.Add(Me.txtSuffix)
        Me.grpBillingContact.Controls.Add(Me.txtLName)
        Me.grpBillingContact.Controls.Add(Me.txtPhone)
        Me.grpBillingContact.Controls.Add(Me.txtEmail)
        Me.grpBillingContact.Controls.Add(Me.txtExt)
        Me.grpBillingContact.Controls.Add(Me.Label1)
        Me.grpBillingContact.Controls.Add(Me.Label3)
        Me.grpBillingContact.Controls.Add(Me.Label4)
        Me.grpBillingContact.Controls.Add(Me.txtOrgName)
        Me.grpBillingContact.Controls.Add(Me.GroupBox2)
        Me.grpBillingContact.Location = New System.Drawing.Point(9, 9)
        Me.grpBillingContact.Name = "grpBillingContact"
        Me.grpBillingContact.Size = New System.Drawing.Size(748, 294)
        Me.grpBillingContact.TabIndex = 3
        Me.grpBillingContact.TabStop = False
        Me.grpBillingContact.Text = "Organization's Billing Contact Information"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(13, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(352, 16)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Communicate With Related Profile"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(603, 204)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(136, 22)
        Me.txtTitle.TabIndex = 175
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(603, 188)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "Title"
        '
        'dteSignUpDate
        '
        Me.dteSignUpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteSignUpDate.Location = New System.Drawing.Point(581, 40)
        Me.dteSignUpDate.Name = "dteSignUpDate"
        Me.dteSignUpDate.Size = New System.Drawing.Size(128, 22)
        Me.dteSignUpDate.TabIndex = 174
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(578, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(129, 14)
        Me.Label25.TabIndex = 173
        Me.Label25.Text = "Event Sign Up Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(528, 16)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Organization Name (as it will be displayed if applicable)"
        '
        'ddRelatedProfiles
        '
        Me.ddRelatedProfiles.BackColor = System.Drawing.SystemColors.Control
        Me.ddRelatedProfiles.DataSource = Me.DsRelatedProfilesPickList1
        Me.ddRelatedProfiles.DisplayMember = "Profile.ASF"
        Me.ddRelatedProfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelatedProfiles.Location = New System.Drawing.Point(13, 43)
        Me.ddRelatedProfiles.Name = "ddRelatedProfiles"
        Me.ddRelatedProfiles.Size = New System.Drawing.Size(352, 22)
        Me.ddRelatedProfiles.TabIndex = 0
        Me.ddRelatedProfiles.ValueMember = "Profile.ProfileID"
        '
        'DsRelatedProfilesPickList1
        '
        Me.DsRelatedProfilesPickList1.DataSetName = "dsRelatedProfilesPickList"
        Me.DsRelatedProfilesPickList1.EnforceConstraints = False
        Me.DsRelatedProfilesPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRelatedProfilesPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(13, 84)
        Me.txtOrgName.MaxLength = 150
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(726, 22)
        Me.txtOrgName.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkEmailAttendee)
        Me.GroupBox2.Controls.Add(Me.chkEmailAssoc)
        Me.GroupBox2.Location = New System.Drawing.Point(411, 236)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 40)
        Me.GroupBox2.TabIndex = 172
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Send Confirmation Email To:"
        '
        'chkEmailAttendee
        '
        Me.chkEmailAttendee.Location = New System.Drawing.Point(8, 16)
        Me.chkEmailAttendee.Name = "chkEmailAttendee"
        Me.chkEmailAttendee.Size = New System.Drawing.Size(144, 16)
        Me.chkEmailAttendee.TabIndex = 0
        Me.chkEmailAttendee.Text = "SIGN UP's E-mail"
        '
        'chkEmailAssoc
        '
        Me.chkEmailAssoc.Location = New System.Drawing.Point(152, 16)
        Me.chkEmailAssoc.Name = "chkEmailAssoc"
        Me.chkEmailAssoc.Size = New System.Drawing.Size(128, 16)
        Me.chkEmailAssoc.TabIndex = 1
        Me.chkEmailAssoc.Text = "EVENT's E-mail"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(688, 16)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "Organization Name (as it will be displayed)"
        '
        'rdoInd
        '
        Me.rdoInd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoInd.Location = New System.Drawing.Point(193, 41)
        Me.rdoInd.Name = "rdoInd"
        Me.rdoInd.Size = New System.Drawing.Size(192, 21)
        Me.rdoInd.TabIndex = 163
        Me.rdoInd.Text = "Individual Sign Up"
        '
        'rdoOrg
        '
        Me.rdoOrg.Checked = True
        Me.rdoOrg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOrg.Location = New System.Drawing.Point(13, 41)
        Me.rdoOrg.Name = "rdoOrg"
        Me.rdoOrg.Size = New System.Drawing.Size(176, 21)
        Me.rdoOrg.TabIndex = 162
        Me.rdoOrg.TabStop = True
        Me.rdoOrg.Text = "Organization Sign Up"
        '
        'daProfileRelations
        '
        Me.daProfileRelations.SelectCommand = Me.SqlSelectCommand3
        Me.daProfileRelations.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Mi", "Mi"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("PhoneDefault", "PhoneDefault"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("CellPhone", "CellPhone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Website", "Website"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("Prospect", "Prospect"), New System.Data.Common.DataColumnMapping("Employee", "Employee"), New System.Data.Common.DataColumnMapping("Vendor", "Vendor"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("EmployeesFT", "EmployeesFT"), New System.Data.Common.DataColumnMapping("EmployeesPT", "EmployeesPT"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("SicCode", "SicCode"), New System.Data.Common.DataColumnMapping("Referredby", "Referredby"), New System.Data.Common.DataColumnMapping("SalFormal", "SalFormal"), New System.Data.Common.DataColumnMapping("SalInformal", "SalInformal"), New System.Data.Common.DataColumnMapping("SalMailLabel", "SalMailLabel"), New System.Data.Common.DataColumnMapping("Sal4", "Sal4"), New System.Data.Common.DataColumnMapping("Sal5", "Sal5"), New System.Data.Common.DataColumnMapping("Sal6", "Sal6"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("TaxID", "TaxID"), New System.Data.Common.DataColumnMapping("BirthDate", "BirthDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("UC1", "UC1"), New System.Data.Common.DataColumnMapping("UC2", "UC2"), New System.Data.Common.DataColumnMapping("UC3", "UC3"), New System.Data.Common.DataColumnMapping("UC4", "UC4"), New System.Data.Common.DataColumnMapping("UC5", "UC5"), New System.Data.Common.DataColumnMapping("UC6", "UC6"), New System.Data.Common.DataColumnMapping("UC7", "UC7"), New System.Data.Common.DataColumnMapping("UC8", "UC8"), New System.Data.Common.DataColumnMapping("UC9", "UC9"), New System.Data.Common.DataColumnMapping("UC10", "UC10"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("PreferedContact", "PreferedContact"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("CustStatus", "CustStatus"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("PreferredPaymentMethod", "PreferredPaymentMethod"), New System.Data.Common.DataColumnMapping("CreditRating", "CreditRating"), New System.Data.Common.DataColumnMapping("DBA", "DBA"), New System.Data.Common.DataColumnMapping("NoEmail", "NoEmail"), New System.Data.Common.DataColumnMapping("ImageURL", "ImageURL"), New System.Data.Common.DataColumnMapping("NoFax", "NoFax"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("RelProfileID", "RelProfileID"), New System.Data.Common.DataColumnMapping("RelationType", "RelationType"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("Expr3", "Expr3"), New System.Data.Common.DataColumnMapping("MainContact", "MainContact"), New System.Data.Common.DataColumnMapping("ReceivesCommunication", "ReceivesCommunication"), New System.Data.Common.DataColumnMapping("Expr4", "Expr4")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 109)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(779, 343)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgEventItems)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(771, 316)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Event Items"
        '
        'dgEventItems
        '
        Me.dgEventItems.Columns.Add(Me.Column1)
        Me.dgEventItems.Columns.Add(Me.Column4)
        Me.dgEventItems.Columns.Add(Me.Column5)
        Me.dgEventItems.Columns.Add(Me.colEventPriceID)
        Me.dgEventItems.Columns.Add(Me.colEventID)
        Me.dgEventItems.Columns.Add(Me.colDateCreated)
        Me.dgEventItems.Columns.Add(Me.colDateChanged)
        Me.dgEventItems.Columns.Add(Me.colItemNum)
        Me.dgEventItems.Columns.Add(Me.colUnitPrice)
        Me.dgEventItems.Columns.Add(Me.colBasePrice)
        Me.dgEventItems.Columns.Add(Me.colFlatFee)
        Me.dgEventItems.Columns.Add(Me.colDescr)
        Me.dgEventItems.Columns.Add(Me.colAttendeesForItem)
        Me.dgEventItems.Columns.Add(Me.colTaxable)
        Me.dgEventItems.Columns.Add(Me.colIsPublic)
        Me.dgEventItems.Columns.Add(Me.colIsSponsorShip)
        Me.dgEventItems.Columns.Add(Me.colMaxItemsAvail)
        Me.dgEventItems.Columns.Add(Me.Column2)
        Me.dgEventItems.Columns.Add(Me.Column3)
        Me.dgEventItems.Columns.Add(Me.Column6)
        Me.dgEventItems.Columns.Add(Me.Column7)
        Me.dgEventItems.DataMember = "EventPrice"
        Me.dgEventItems.DataRowTemplate = Me.dataRowTemplate1
        Me.dgEventItems.DataSource = Me.DsEventItemPickList1
        Me.dgEventItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEventItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgEventItems.Location = New System.Drawing.Point(0, 0)
        Me.dgEventItems.Name = "dgEventItems"
        Me.dgEventItems.Size = New System.Drawing.Size(771, 316)
        Me.dgEventItems.TabIndex = 172
        '
        'Column1
        '
        Me.Column1.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column1.VisibleIndex = 0
        Me.Column1.Width = 47
        Me.Column1.Initialize("Select", GetType(Boolean))
        '
        'Column4
        '
        Me.Column4.FormatSpecifier = "c"
        CType(Me.Column4, Xceed.Grid.GridElement).ReadOnly = True
        Me.Column4.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column4.VisibleIndex = 3
        Me.Column4.Width = 89
        Me.Column4.Initialize("Price", GetType(Double))
        '
        'Column5
        '
        CType(Me.Column5, Xceed.Grid.GridElement).BackColor = System.Drawing.SystemColors.Info
        Me.Column5.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column5.VisibleIndex = 2
        Me.Column5.Width = 61
        Me.Column5.Initialize("Quantity", GetType(Double))
        '
        'colEventPriceID
        '
        Me.colEventPriceID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventPriceID.Title = "EventPriceID"
        CType(Me.colEventPriceID, Xceed.Grid.GridElement).Visible = False
        Me.colEventPriceID.VisibleIndex = 9
        Me.colEventPriceID.Initialize("EventPriceID")
        '
        'colEventID
        '
        Me.colEventID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventID.Title = "EventID"
        CType(Me.colEventID, Xceed.Grid.GridElement).Visible = False
        Me.colEventID.VisibleIndex = 10
        Me.colEventID.Initialize("EventID")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        CType(Me.colDateCreated, Xceed.Grid.GridElement).Visible = False
        Me.colDateCreated.VisibleIndex = 11
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        CType(Me.colDateChanged, Xceed.Grid.GridElement).Visible = False
        Me.colDateChanged.VisibleIndex = 12
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colItemNum
        '
        Me.colItemNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemNum.Title = "ItemNum"
        CType(Me.colItemNum, Xceed.Grid.GridElement).Visible = False
        Me.colItemNum.VisibleIndex = 13
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUnitPrice.Title = "UnitPrice"
        CType(Me.colUnitPrice, Xceed.Grid.GridElement).Visible = False
        Me.colUnitPrice.VisibleIndex = 14
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colBasePrice
        '
        Me.colBasePrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBasePrice.Title = "BasePrice"
        CType(Me.colBasePrice, Xceed.Grid.GridElement).Visible = False
        Me.colBasePrice.VisibleIndex = 15
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFlatFee.Title = "FlatFee"
        CType(Me.colFlatFee, Xceed.Grid.GridElement).Visible = False
        Me.colFlatFee.VisibleIndex = 16
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr.Title = "Event Item"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 236
        Me.colDescr.Initialize("Descr")
        '
        'colAttendeesForItem
        '
        CType(Me.colAttendeesForItem, Xceed.Grid.GridElement).ReadOnly = True
        Me.colAttendeesForItem.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAttendeesForItem.Title = "Attendees Allowed Per Event Item"
        Me.colAttendeesForItem.VisibleIndex = 7
        Me.colAttendeesForItem.Width = 90
        Me.colAttendeesForItem.Initialize("AttendeesForItem")
        '
        'colTaxable
        '
        Me.colTaxable.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxable.Title = "Taxable"
        CType(Me.colTaxable, Xceed.Grid.GridElement).Visible = False
        Me.colTaxable.VisibleIndex = 17
        Me.colTaxable.Initialize("Taxable")
        '
        'colIsPublic
        '
        Me.colIsPublic.SortDirection = Xceed.Grid.SortDirection.None
        Me.colIsPublic.Title = "IsPublic"
        CType(Me.colIsPublic, Xceed.Grid.GridElement).Visible = False
        Me.colIsPublic.VisibleIndex = 18
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colIsSponsorShip
        '
        Me.colIsSponsorShip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colIsSponsorShip.Title = "IsSponsorShip"
        CType(Me.colIsSponsorShip, Xceed.Grid.GridElement).Visible = False
        Me.colIsSponsorShip.VisibleIndex = 19
        Me.colIsSponsorShip.Initialize("IsSponsorShip")
        '
        'colMaxItemsAvail
        '
        Me.colMaxItemsAvail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMaxItemsAvail.Title = "MaxItemsAvail"
        CType(Me.colMaxItemsAvail, Xceed.Grid.GridElement).Visible = False
        Me.colMaxItemsAvail.VisibleIndex = 20
        Me.colMaxItemsAvail.Initialize("MaxItemsAvail")
        '
        'Column2
        '
        Me.Column2.FormatSpecifier = "c"
        CType(Me.Column2, Xceed.Grid.GridElement).ReadOnly = True
        Me.Column2.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column2.VisibleIndex = 5
        Me.Column2.Width = 92
        Me.Column2.Initialize("Amount", GetType(Double))
        '
        'Column3
        '
        CType(Me.Column3, Xceed.Grid.GridElement).BackColor = System.Drawing.SystemColors.Info
        Me.Column3.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column3.Title = "Estimated Number of Attendees"
        Me.Column3.VisibleIndex = 8
        Me.Column3.Width = 89
        Me.Column3.Initialize("EstNumberOfAttendees", GetType(Integer))
        '
        'Column6
        '
        CType(Me.Column6, Xceed.Grid.GridElement).ReadOnly = True
        Me.Column6.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column6.Title = ""
        Me.Column6.VisibleIndex = 6
        Me.Column6.Width = 12
        Me.Column6.Initialize("Column6", GetType(String))
        '
        'Column7
        '
        Me.Column7.FormatSpecifier = "c"
        CType(Me.Column7, Xceed.Grid.GridElement).HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        CType(Me.Column7, Xceed.Grid.GridElement).ReadOnly = True
        Me.Column7.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column7.VisibleIndex = 4
        Me.Column7.Initialize("Tax", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Select2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Price2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quantity2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventPriceID3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventID3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnitPrice3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BasePrice3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FlatFee3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AttendeesForItem3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Taxable3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsPublic3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsSponsorShip3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MaxItemsAvail3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EstNumberOfAttendees2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column63)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column7)
        '
        'celldataRowTemplate1Select2
        '
        Me.celldataRowTemplate1Select2.Initialize("Select")
        '
        'celldataRowTemplate1Price2
        '
        Me.celldataRowTemplate1Price2.Initialize("Price")
        '
        'celldataRowTemplate1Quantity2
        '
        Me.celldataRowTemplate1Quantity2.Initialize("Quantity")
        '
        'celldataRowTemplate1EventPriceID3
        '
        Me.celldataRowTemplate1EventPriceID3.Initialize("EventPriceID")
        '
        'celldataRowTemplate1EventID3
        '
        Me.celldataRowTemplate1EventID3.Initialize("EventID")
        '
        'celldataRowTemplate1DateCreated3
        '
        Me.celldataRowTemplate1DateCreated3.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged3
        '
        Me.celldataRowTemplate1DateChanged3.Initialize("DateChanged")
        '
        'celldataRowTemplate1ItemNum3
        '
        Me.celldataRowTemplate1ItemNum3.Initialize("ItemNum")
        '
        'celldataRowTemplate1UnitPrice3
        '
        Me.celldataRowTemplate1UnitPrice3.Initialize("UnitPrice")
        '
        'celldataRowTemplate1BasePrice3
        '
        Me.celldataRowTemplate1BasePrice3.Initialize("BasePrice")
        '
        'celldataRowTemplate1FlatFee3
        '
        Me.celldataRowTemplate1FlatFee3.Initialize("FlatFee")
        '
        'celldataRowTemplate1Descr3
        '
        Me.celldataRowTemplate1Descr3.Initialize("Descr")
        '
        'celldataRowTemplate1AttendeesForItem3
        '
        Me.celldataRowTemplate1AttendeesForItem3.Initialize("AttendeesForItem")
        '
        'celldataRowTemplate1Taxable3
        '
        Me.celldataRowTemplate1Taxable3.Initialize("Taxable")
        '
        'celldataRowTemplate1IsPublic3
        '
        Me.celldataRowTemplate1IsPublic3.Initialize("IsPublic")
        '
        'celldataRowTemplate1IsSponsorShip3
        '
        Me.celldataRowTemplate1IsSponsorShip3.Initialize("IsSponsorShip")
        '
        'celldataRowTemplate1MaxItemsAvail3
        '
        Me.celldataRowTemplate1MaxItemsAvail3.Initialize("MaxItemsAvail")
        '
        'celldataRowTemplate1Amount2
        '
        Me.celldataRowTemplate1Amount2.Initialize("Amount")
        '
        'celldataRowTemplate1EstNumberOfAttendees2
        '
        Me.celldataRowTemplate1EstNumberOfAttendees2.Initialize("EstNumberOfAttendees")
        '
        'celldataRowTemplate1Column63
        '
        Me.celldataRowTemplate1Column63.Initialize("Column6")
        '
        'celldataRowTemplate1Column7
        '
        Me.celldataRowTemplate1Column7.Initialize("Tax")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Select2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Price2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quantity2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventPriceID3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventID3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnitPrice3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BasePrice3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FlatFee3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AttendeesForItem3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Taxable3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsPublic3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsSponsorShip3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MaxItemsAvail3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EstNumberOfAttendees2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column63)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column7)
        Me.ColumnManagerRow1.Height = 48
        '
        'cellColumnManagerRow1Select2
        '
        Me.cellColumnManagerRow1Select2.Initialize("Select")
        '
        'cellColumnManagerRow1Price2
        '
        Me.cellColumnManagerRow1Price2.Initialize("Price")
        '
        'cellColumnManagerRow1Quantity2
        '
        Me.cellColumnManagerRow1Quantity2.Initialize("Quantity")
        '
        'cellColumnManagerRow1EventPriceID3
        '
        Me.cellColumnManagerRow1EventPriceID3.Initialize("EventPriceID")
        '
        'cellColumnManagerRow1EventID3
        '
        Me.cellColumnManagerRow1EventID3.Initialize("EventID")
        '
        'cellColumnManagerRow1DateCreated3
        '
        Me.cellColumnManagerRow1DateCreated3.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged3
        '
        Me.cellColumnManagerRow1DateChanged3.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ItemNum3
        '
        Me.cellColumnManagerRow1ItemNum3.Initialize("ItemNum")
        '
        'cellColumnManagerRow1UnitPrice3
        '
        Me.cellColumnManagerRow1UnitPrice3.Initialize("UnitPrice")
        '
        'cellColumnManagerRow1BasePrice3
        '
        Me.cellColumnManagerRow1BasePrice3.Initialize("BasePrice")
        '
        'cellColumnManagerRow1FlatFee3
        '
        Me.cellColumnManagerRow1FlatFee3.Initialize("FlatFee")
        '
        'cellColumnManagerRow1Descr3
        '
        Me.cellColumnManagerRow1Descr3.Initialize("Descr")
        '
        'cellColumnManagerRow1AttendeesForItem3
        '
        Me.cellColumnManagerRow1AttendeesForItem3.Initialize("AttendeesForItem")
        '
        'cellColumnManagerRow1Taxable3
        '
        Me.cellColumnManagerRow1Taxable3.Initialize("Taxable")
        '
        'cellColumnManagerRow1IsPublic3
        '
        Me.cellColumnManagerRow1IsPublic3.Initialize("IsPublic")
        '
        'cellColumnManagerRow1IsSponsorShip3
        '
        Me.cellColumnManagerRow1IsSponsorShip3.Initialize("IsSponsorShip")
        '
        'cellColumnManagerRow1MaxItemsAvail3
        '
        Me.cellColumnManagerRow1MaxItemsAvail3.Initialize("MaxItemsAvail")
        '
        'cellColumnManagerRow1Amount2
        '
        Me.cellColumnManagerRow1Amount2.Initialize("Amount")
        '
        'cellColumnManagerRow1EstNumberOfAttendees2
        '
        Me.cellColumnManagerRow1EstNumberOfAttendees2.Initialize("EstNumberOfAttendees")
        '
        'cellColumnManagerRow1Column63
        '
        Me.cellColumnManagerRow1Column63.Initialize("Column6")
        '
        'cellColumnManagerRow1Column7
        '
        Me.cellColumnManagerRow1Column7.Initialize("Tax")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpBillingContact)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(771, 316)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Contact Information"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.chkComp)
        Me.TabPage2.Controls.Add(Me.chkDoNotInvoice)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.chkPaid)
        Me.TabPage2.Controls.Add(Me.chkAttended)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(771, 317)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Payment Information"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ddPaymentType)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtRefno)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtCheckNum)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(411, 117)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Payment Details:"
        '
        'ddPaymentType
        '
        Me.ddPaymentType.DataSource = Me.DsEventsPaymentTypePickList1
        Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentType.Location = New System.Drawing.Point(154, 27)
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(232, 22)
        Me.ddPaymentType.TabIndex = 0
        Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
        '
        'DsEventsPaymentTypePickList1
        '
        Me.DsEventsPaymentTypePickList1.DataSetName = "dsEventsPaymentTypePickList"
        Me.DsEventsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 14)
        Me.Label13.TabIndex = 182
        Me.Label13.Text = "Payment Type:"
        '
        'txtRefno
        '
        Me.txtRefno.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRefno.Location = New System.Drawing.Point(154, 83)
        Me.txtRefno.MaxLength = 20
        Me.txtRefno.Name = "txtRefno"
        Me.txtRefno.Size = New System.Drawing.Size(232, 22)
        Me.txtRefno.TabIndex = 184
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(103, 14)
        Me.Label20.TabIndex = 183
        Me.Label20.Text = "Check Number:"
        '
        'txtCheckNum
        '
        Me.txtCheckNum.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCheckNum.Location = New System.Drawing.Point(154, 55)
        Me.txtCheckNum.MaxLength = 20
        Me.txtCheckNum.Name = "txtCheckNum"
        Me.txtCheckNum.Size = New System.Drawing.Size(232, 22)
        Me.txtCheckNum.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 14)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "Reference Number:"
        '
        'chkComp
        '
        Me.chkComp.AutoSize = True
        Me.chkComp.Location = New System.Drawing.Point(434, 66)
        Me.chkComp.Name = "chkComp"
        Me.chkComp.Size = New System.Drawing.Size(127, 18)
        Me.chkComp.TabIndex = 5
        Me.chkComp.Text = "Comp (FYI Only)"
        '
        'chkDoNotInvoice
        '
        Me.chkDoNotInvoice.AutoSize = True
        Me.chkDoNotInvoice.Location = New System.Drawing.Point(434, 92)
        Me.chkDoNotInvoice.Name = "chkDoNotInvoice"
        Me.chkDoNotInvoice.Size = New System.Drawing.Size(118, 18)
        Me.chkDoNotInvoice.TabIndex = 0
        Me.chkDoNotInvoice.Text = "Do Not Invoice"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoPayAdvanceCreditCard)
        Me.GroupBox1.Controls.Add(Me.rdoPayAdvance)
        Me.GroupBox1.Controls.Add(Me.rdoPayInvoice)
        Me.GroupBox1.Controls.Add(Me.rdoPayDoor)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(411, 125)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Payment Options:"
        '
        'rdoPayAdvanceCreditCard
        '
        Me.rdoPayAdvanceCreditCard.AutoSize = True
        Me.rdoPayAdvanceCreditCard.Location = New System.Drawing.Point(16, 73)
        Me.rdoPayAdvanceCreditCard.Name = "rdoPayAdvanceCreditCard"
        Me.rdoPayAdvanceCreditCard.Size = New System.Drawing.Size(198, 18)
        Me.rdoPayAdvanceCreditCard.TabIndex = 2
        Me.rdoPayAdvanceCreditCard.Text = "Pay In Advance Credit Card"
        '
        'rdoPayAdvance
        '
        Me.rdoPayAdvance.AutoSize = True
        Me.rdoPayAdvance.Location = New System.Drawing.Point(16, 48)
        Me.rdoPayAdvance.Name = "rdoPayAdvance"
        Me.rdoPayAdvance.Size = New System.Drawing.Size(217, 18)
        Me.rdoPayAdvance.TabIndex = 1
        Me.rdoPayAdvance.Text = "Pay In Advance Cash or Check"
        '
        'rdoPayInvoice
        '
        Me.rdoPayInvoice.AutoSize = True
        Me.rdoPayInvoice.Location = New System.Drawing.Point(16, 100)
        Me.rdoPayInvoice.Name = "rdoPayInvoice"
        Me.rdoPayInvoice.Size = New System.Drawing.Size(180, 18)
        Me.rdoPayInvoice.TabIndex = 3
        Me.rdoPayInvoice.Text = "Pay Later (Send Invoice)"
        '
        'rdoPayDoor
        '
        Me.rdoPayDoor.AutoSize = True
        Me.rdoPayDoor.Checked = True
        Me.rdoPayDoor.Location = New System.Drawing.Point(16, 24)
        Me.rdoPayDoor.Name = "rdoPayDoor"
        Me.rdoPayDoor.Size = New System.Drawing.Size(99, 18)
        Me.rdoPayDoor.TabIndex = 0
        Me.rdoPayDoor.TabStop = True
        Me.rdoPayDoor.Text = "Pay At Door"
        '
        'chkPaid
        '
        Me.chkPaid.AutoSize = True
        Me.chkPaid.Location = New System.Drawing.Point(434, 16)
        Me.chkPaid.Name = "chkPaid"
        Me.chkPaid.Size = New System.Drawing.Size(118, 18)
        Me.chkPaid.TabIndex = 3
        Me.chkPaid.Text = "Paid (FYI Only)"
        '
        'chkAttended
        '
        Me.chkAttended.AutoSize = True
        Me.chkAttended.Location = New System.Drawing.Point(434, 40)
        Me.chkAttended.Name = "chkAttended"
        Me.chkAttended.Size = New System.Drawing.Size(149, 18)
        Me.chkAttended.TabIndex = 4
        Me.chkAttended.Text = "Attended (FYI Only)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtComments)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(771, 317)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Comments"
        '
        'celldataRowTemplate1Column6
        '
        Me.celldataRowTemplate1Column6.BackColor = System.Drawing.SystemColors.Control
        '
        'daPaymentType
        '
        Me.daPaymentType.SelectCommand = Me.SqlSelectCommand4
        Me.daPaymentType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType"), New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID")})})
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT PaymentType, PaymentTypeID, CreditCardType FROM PaymentTypes"
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        '
        'chkCreateInvoice
        '
        Me.chkCreateInvoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCreateInvoice.AutoSize = True
        Me.chkCreateInvoice.Location = New System.Drawing.Point(12, 482)
        Me.chkCreateInvoice.Name = "chkCreateInvoice"
        Me.chkCreateInvoice.Size = New System.Drawing.Size(628, 18)
        Me.chkCreateInvoice.TabIndex = 3
        Me.chkCreateInvoice.Text = "Create Invoice and Payment Records on Save (Payment Records Require a Valid Payme" & _
    "nt Type)"
        '
        'chkSendSignUpConfirmation
        '
        Me.chkSendSignUpConfirmation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSendSignUpConfirmation.AutoSize = True
        Me.chkSendSignUpConfirmation.Location = New System.Drawing.Point(12, 458)
        Me.chkSendSignUpConfirmation.Name = "chkSendSignUpConfirmation"
        Me.chkSendSignUpConfirmation.Size = New System.Drawing.Size(231, 18)
        Me.chkSendSignUpConfirmation.TabIndex = 2
        Me.chkSendSignUpConfirmation.Text = "Send Sign Up Confirmation Email"
        Me.chkSendSignUpConfirmation.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(108, 506)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'frmEventSignUpInsert
        '
        Me.ClientSize = New System.Drawing.Size(807, 538)
        Me.Controls.Add(Me.chkSendSignUpConfirmation)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtEventName)
        Me.Controls.Add(Me.txtEventID)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.chkCreateInvoice)
        Me.Controls.Add(Me.rdoOrg)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.rdoInd)
        Me.Controls.Add(Me.cmdNone)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdProfileLookUp)
        Me.Controls.Add(Me.lblProfileID)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEventSignUpInsert"
        Me.Text = "New Event Sign Up"
        CType(Me.DsOrgPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEventItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBillingContact.ResumeLayout(False)
        Me.grpBillingContact.PerformLayout()
        CType(Me.DsRelatedProfilesPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgEventItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DsEventsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
