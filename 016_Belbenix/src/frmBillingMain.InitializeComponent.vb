' Designer code for frmBillingMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmBillingMain

    ' The designer's constructor (lost with its code; no other piece has one): without it no control is created.
    Public Sub New()
        ' The base Form is built first, then InitializeComponent creates the controls and
        ' adapters, points the SQL commands at SqlConnection1 and calls
        ' InitializeComponentDataBindings last, because the bindings need every control and data
        ' set to exist already.
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEndPeriod = New System.Windows.Forms.TextBox()
        Me.txtStartPeriod = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ddAttention = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtContract = New System.Windows.Forms.RichTextBox()
        Me.dteDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ddSTAddressPicker = New System.Windows.Forms.ComboBox()
        Me.ddBTAddressPicker = New System.Windows.Forms.ComboBox()
        Me.txtSTZipExt = New System.Windows.Forms.TextBox()
        Me.txtSTZip = New System.Windows.Forms.TextBox()
        Me.txtSTState = New System.Windows.Forms.TextBox()
        Me.txtSTCity = New System.Windows.Forms.TextBox()
        Me.txtSTAddress2 = New System.Windows.Forms.TextBox()
        Me.txtSTAddress1 = New System.Windows.Forms.TextBox()
        Me.txtSTName = New System.Windows.Forms.TextBox()
        Me.txtBTZipExt = New System.Windows.Forms.TextBox()
        Me.txtBTZip = New System.Windows.Forms.TextBox()
        Me.txtBTState = New System.Windows.Forms.TextBox()
        Me.txtBTCity = New System.Windows.Forms.TextBox()
        Me.txtBTAddress2 = New System.Windows.Forms.TextBox()
        Me.txtBTAddress1 = New System.Windows.Forms.TextBox()
        Me.txtBTName = New System.Windows.Forms.TextBox()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFairShare = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.bsBilling = New System.Windows.Forms.BindingSource()
        Me.txtAttentionTo = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkARB = New System.Windows.Forms.CheckBox()
        Me.rdoBank = New System.Windows.Forms.RadioButton()
        Me.rdoCC = New System.Windows.Forms.RadioButton()
        Me.txtPaymentType = New System.Windows.Forms.TextBox()
        Me.txtAccountNumber = New System.Windows.Forms.TextBox()
        Me.txtSubscriptionKey = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.DsBilling21 = New Belbenix.dsBilling2()
        Me.daBilling2 = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.imgARBHelp = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHideRevenueItem = New System.Windows.Forms.Label()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtAmountPerCycle = New System.Windows.Forms.TextBox()
        Me.txtYearlyAmount = New System.Windows.Forms.TextBox()
        Me.txtFlatFee = New System.Windows.Forms.TextBox()
        Me.txtBasePrice = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.ddBillingCycle = New System.Windows.Forms.ComboBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddAnchorMonth = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtStartingYear = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtOptions = New System.Windows.Forms.TextBox()
        Me.chkTaxable = New System.Windows.Forms.CheckBox()
        Me.chkInvoiceSeparately = New System.Windows.Forms.CheckBox()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList1 = New dsUserPickList()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.txtBillingID = New System.Windows.Forms.TextBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.ddNavigator = New System.Windows.Forms.ComboBox()
        Me.DsBilling1 = New dsBilling()
        Me.chkBillManually = New System.Windows.Forms.CheckBox()
        Me.ddAnchorDay = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.daBilling = New System.Data.SqlClient.SqlDataAdapter()
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.DsRevenueItemPickList1 = New dsRevenueItemPickList()
        Me.txtRevenueItem = New System.Windows.Forms.TextBox()
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.daBilling2.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlCommand6.Connection = Me.SqlConnection1
        Me.SqlCommand7.Connection = Me.SqlConnection1
        Me.SqlCommand8.Connection = Me.SqlConnection1
        Me.SqlCommand9.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUserPickList.TableMappings.Add("Table", "Users")
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.daBilling.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daRevenueItemPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daRevenueItemPickList.TableMappings.Add("Table", "RevenueItems")
        Me.SqlCommand2.Connection = Me.SqlConnection1
        Me.SqlCommand3.Connection = Me.SqlConnection1
        Me.SqlCommand4.Connection = Me.SqlConnection1
        Me.SqlCommand5.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.txtEndPeriod.Name = "txtEndPeriod"
        pnlLayout.Controls.Add(Me.txtEndPeriod)
        Me.txtStartPeriod.Name = "txtStartPeriod"
        pnlLayout.Controls.Add(Me.txtStartPeriod)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.dteDateExpires.Name = "dteDateExpires"
        pnlLayout.Controls.Add(Me.dteDateExpires)
        Me.chkExpires.Name = "chkExpires"
        pnlLayout.Controls.Add(Me.chkExpires)
        Me.chkInactive.Name = "chkInactive"
        pnlLayout.Controls.Add(Me.chkInactive)
        Me.lblID.Name = "lblID"
        pnlLayout.Controls.Add(Me.lblID)
        Me.ddAttention.Name = "ddAttention"
        pnlLayout.Controls.Add(Me.ddAttention)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.txtContract.Name = "txtContract"
        pnlLayout.Controls.Add(Me.txtContract)
        Me.dteDateInactive.Name = "dteDateInactive"
        pnlLayout.Controls.Add(Me.dteDateInactive)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.ddSTAddressPicker.Name = "ddSTAddressPicker"
        pnlLayout.Controls.Add(Me.ddSTAddressPicker)
        Me.ddBTAddressPicker.Name = "ddBTAddressPicker"
        pnlLayout.Controls.Add(Me.ddBTAddressPicker)
        Me.txtSTZipExt.Name = "txtSTZipExt"
        pnlLayout.Controls.Add(Me.txtSTZipExt)
        Me.txtSTZip.Name = "txtSTZip"
        pnlLayout.Controls.Add(Me.txtSTZip)
        Me.txtSTState.Name = "txtSTState"
        pnlLayout.Controls.Add(Me.txtSTState)
        Me.txtSTCity.Name = "txtSTCity"
        pnlLayout.Controls.Add(Me.txtSTCity)
        Me.txtSTAddress2.Name = "txtSTAddress2"
        pnlLayout.Controls.Add(Me.txtSTAddress2)
        Me.txtSTAddress1.Name = "txtSTAddress1"
        pnlLayout.Controls.Add(Me.txtSTAddress1)
        Me.txtSTName.Name = "txtSTName"
        pnlLayout.Controls.Add(Me.txtSTName)
        Me.txtBTZipExt.Name = "txtBTZipExt"
        pnlLayout.Controls.Add(Me.txtBTZipExt)
        Me.txtBTZip.Name = "txtBTZip"
        pnlLayout.Controls.Add(Me.txtBTZip)
        Me.txtBTState.Name = "txtBTState"
        pnlLayout.Controls.Add(Me.txtBTState)
        Me.txtBTCity.Name = "txtBTCity"
        pnlLayout.Controls.Add(Me.txtBTCity)
        Me.txtBTAddress2.Name = "txtBTAddress2"
        pnlLayout.Controls.Add(Me.txtBTAddress2)
        Me.txtBTAddress1.Name = "txtBTAddress1"
        pnlLayout.Controls.Add(Me.txtBTAddress1)
        Me.txtBTName.Name = "txtBTName"
        pnlLayout.Controls.Add(Me.txtBTName)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.txtFairShare.Name = "txtFairShare"
        pnlLayout.Controls.Add(Me.txtFairShare)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Name = "GroupBox3"
        pnlLayout.Controls.Add(Me.GroupBox3)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.Label33.Name = "Label33"
        pnlLayout.Controls.Add(Me.Label33)
        Me.Label32.Name = "Label32"
        pnlLayout.Controls.Add(Me.Label32)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.Label34.Name = "Label34"
        pnlLayout.Controls.Add(Me.Label34)
        Me.txtAttentionTo.Name = "txtAttentionTo"
        pnlLayout.Controls.Add(Me.txtAttentionTo)
        Me.Label35.Name = "Label35"
        pnlLayout.Controls.Add(Me.Label35)
        Me.chkARB.Name = "chkARB"
        pnlLayout.Controls.Add(Me.chkARB)
        Me.rdoBank.Name = "rdoBank"
        pnlLayout.Controls.Add(Me.rdoBank)
        Me.rdoCC.Name = "rdoCC"
        pnlLayout.Controls.Add(Me.rdoCC)
        Me.txtPaymentType.Name = "txtPaymentType"
        pnlLayout.Controls.Add(Me.txtPaymentType)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        pnlLayout.Controls.Add(Me.txtAccountNumber)
        Me.txtSubscriptionKey.Name = "txtSubscriptionKey"
        pnlLayout.Controls.Add(Me.txtSubscriptionKey)
        Me.Label38.Name = "Label38"
        pnlLayout.Controls.Add(Me.Label38)
        Me.Label37.Name = "Label37"
        pnlLayout.Controls.Add(Me.Label37)
        Me.Label36.Name = "Label36"
        pnlLayout.Controls.Add(Me.Label36)
        Me.imgARBHelp.Name = "imgARBHelp"
        pnlLayout.Controls.Add(Me.imgARBHelp)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        pnlLayout.Controls.Add(Me.lblTaxAmount)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        pnlLayout.Controls.Add(Me.txtTaxAmount)
        Me.Panel1.Name = "Panel1"
        pnlLayout.Controls.Add(Me.Panel1)
        Me.lblHideRevenueItem.Name = "lblHideRevenueItem"
        pnlLayout.Controls.Add(Me.lblHideRevenueItem)
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.txtAmountPerCycle.Name = "txtAmountPerCycle"
        pnlLayout.Controls.Add(Me.txtAmountPerCycle)
        Me.txtYearlyAmount.Name = "txtYearlyAmount"
        pnlLayout.Controls.Add(Me.txtYearlyAmount)
        Me.txtFlatFee.Name = "txtFlatFee"
        pnlLayout.Controls.Add(Me.txtFlatFee)
        Me.txtBasePrice.Name = "txtBasePrice"
        pnlLayout.Controls.Add(Me.txtBasePrice)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.txtQuantity.Name = "txtQuantity"
        pnlLayout.Controls.Add(Me.txtQuantity)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        pnlLayout.Controls.Add(Me.ddRevenueItem)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        pnlLayout.Controls.Add(Me.txtUnitPrice)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.txtNotes.Name = "txtNotes"
        pnlLayout.Controls.Add(Me.txtNotes)
        Me.ddBillingCycle.Name = "ddBillingCycle"
        pnlLayout.Controls.Add(Me.ddBillingCycle)
        Me.ddAnchorMonth.Name = "ddAnchorMonth"
        pnlLayout.Controls.Add(Me.ddAnchorMonth)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtStartingYear.Name = "txtStartingYear"
        pnlLayout.Controls.Add(Me.txtStartingYear)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.txtOptions.Name = "txtOptions"
        pnlLayout.Controls.Add(Me.txtOptions)
        Me.chkTaxable.Name = "chkTaxable"
        pnlLayout.Controls.Add(Me.chkTaxable)
        Me.chkInvoiceSeparately.Name = "chkInvoiceSeparately"
        pnlLayout.Controls.Add(Me.chkInvoiceSeparately)
        Me.ddSoldBy.Name = "ddSoldBy"
        pnlLayout.Controls.Add(Me.ddSoldBy)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.txtSQLText.Name = "txtSQLText"
        pnlLayout.Controls.Add(Me.txtSQLText)
        Me.txtBillingID.Name = "txtBillingID"
        pnlLayout.Controls.Add(Me.txtBillingID)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.ddNavigator.Name = "ddNavigator"
        pnlLayout.Controls.Add(Me.ddNavigator)
        Me.chkBillManually.Name = "chkBillManually"
        pnlLayout.Controls.Add(Me.chkBillManually)
        Me.ddAnchorDay.Name = "ddAnchorDay"
        pnlLayout.Controls.Add(Me.ddAnchorDay)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.txtRevenueItem.Name = "txtRevenueItem"
        pnlLayout.Controls.Add(Me.txtRevenueItem)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmBillingMain"
        Me.InitializeComponentDataBindings()
    End Sub

    ''' <summary>
    ''' The edit fields' data bindings (lost with the designer code): bsBilling, whose Position the form's code moves
    ''' and reads (and whose EndEdit its save calls), runs over DsBilling21's Billing table; each field named after a
    ''' Billing column is bound to it there. Fields the code fills by hand (txtProfileName, the ARB tab's
    ''' txtSubscriptionKey/txtAccountNumber/txtPaymentType/rdoBank/rdoCC, ddAttention) stay unbound; the two date
    ''' pickers too (DateInactive and BillingExpireDate may be NULL, which a picker's Value cannot show).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentDataBindings()
        Me.bsBilling.DataSource = Me.DsBilling21
        Me.bsBilling.DataMember = "Billing"
        '
        ' the picker lists the code reads (SelectedValue as an item number / user number, the cycle texts of
        ' GetAmountPerCycleAndYearlyAmount, the month and day numbers of ddAnchorMonth_SelectedIndexChanged/AddDays)
        '
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1.RevenueItems
        Me.ddRevenueItem.DisplayMember = "ItemName"
        Me.ddRevenueItem.ValueMember = "ItemNum"
        Me.ddSoldBy.DataSource = Me.DsUserPickList1.Users
        Me.ddSoldBy.DisplayMember = "Username"
        Me.ddSoldBy.ValueMember = "UserNum"
        Me.ddBillingCycle.Items.AddRange(New Object() {"Every 12 Months", "Every 6 Months", "Every 3 Months", "Every Month"})
        For intMonth As Integer = 1 To 12
            Me.ddAnchorMonth.Items.Add(intMonth.ToString())
        Next
        For intDay As Integer = 1 To 31
            Me.ddAnchorDay.Items.Add(intDay.ToString())
        Next
        ' the navigator lists the billing records in bsBilling's order (its index is used as bsBilling's Position)
        Me.ddNavigator.DataSource = Me.bsBilling
        Me.ddNavigator.DisplayMember = "RevenueItem"
        '
        ' the record's fields: ID and money fields first (the check boxes' handlers below recompute from them)
        '
        Me.txtBillingID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BillingID", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "ProfileID", True))
        Me.txtRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "RevenueItem", True))
        Me.txtQuantity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Quantity", True))
        Me.txtUnitPrice.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "UnitPrice", True))
        Me.txtBasePrice.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BasePrice", True))
        Me.txtFlatFee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "FlatFee", True))
        Me.txtAmountPerCycle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "AmountPerCycle", True))
        Me.txtYearlyAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "YearlyAmount", True))
        Me.txtTaxAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "TaxAmount", True))
        Me.txtStartingYear.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "StartingYear", True))
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Descr", True))
        Me.txtOptions.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Options", True))
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Notes", True))
        Me.txtAttentionTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Attention", True))
        Me.txtContract.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "Contract", True))
        Me.txtFairShare.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "FairShare", True))
        Me.txtBTName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTName", True))
        Me.txtBTAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTAddress1", True))
        Me.txtBTAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTAddress2", True))
        Me.txtBTCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTCity", True))
        Me.txtBTState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTState", True))
        Me.txtBTZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTZip", True))
        Me.txtBTZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BTZipExt", True))
        Me.txtSTName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STName", True))
        Me.txtSTAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STAddress1", True))
        Me.txtSTAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STAddress2", True))
        Me.txtSTCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STCity", True))
        Me.txtSTState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STState", True))
        Me.txtSTZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STZip", True))
        Me.txtSTZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "STZipExt", True))
        Me.txtStartPeriod.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "ServicePeriod_StartPeriodDay", True))
        Me.txtEndPeriod.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "ServicePeriod_EndPeriodDay", True))
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsBilling, "ItemNum", True))
        Me.ddSoldBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsBilling, "SoldBy", True))
        Me.ddBillingCycle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "BillingCycle", True))
        Me.ddAnchorMonth.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "AnchorMonth", True))
        Me.ddAnchorDay.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBilling, "AnchorDay", True))
        '
        ' check boxes: a NULL bit shows unchecked (Mono's Binding throws on it otherwise) and unchecked saves as 0
        '
        Dim chkBoxes() As System.Windows.Forms.CheckBox = {Me.chkInvoiceSeparately, Me.chkBillManually, Me.chkExpires, Me.chkInactive, Me.chkARB, Me.chkTaxable}
        Dim strColumns() As String = {"InvoiceSeparately", "BillManually", "BillingExpires", "Inactive", "IsARB", "Taxable"}
        For intIndex As Integer = 0 To chkBoxes.Length - 1
            chkBoxes(intIndex).DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsBilling, strColumns(intIndex), True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
            chkBoxes(intIndex).DataBindings("Checked").DataSourceNullValue = False
        Next
    End Sub

End Class
