' Designer code for frmBillingInsert that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmBillingInsert

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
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
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.chkBillManually = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddAnchorDay = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEndPeriod = New System.Windows.Forms.TextBox()
        Me.txtStartPeriod = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.ddAttention = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtContract = New System.Windows.Forms.RichTextBox()
        Me.dteDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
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
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFairShare = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkARB = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ddAuthNetState = New System.Windows.Forms.ComboBox()
        Me.txtAuthNetPhone = New System.Windows.Forms.TextBox()
        Me.txtAuthNetZip = New System.Windows.Forms.TextBox()
        Me.txtAuthNetCity = New System.Windows.Forms.TextBox()
        Me.txtAuthNetAddress = New System.Windows.Forms.TextBox()
        Me.txtAuthNetLastName = New System.Windows.Forms.TextBox()
        Me.txtAuthNetFirstName = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAuthNetCCNumber = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ddAuthNetCCType = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtAuthNetCCPIN = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ddAuthNetExpiresMonth = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.txtAuthNetAccountNumber = New System.Windows.Forms.TextBox()
        Me.txtAuthNetRoutingNumber = New System.Windows.Forms.TextBox()
        Me.txtAuthNetBankName = New System.Windows.Forms.TextBox()
        Me.txtAuthNetNameOnAccount = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.numExpiresYear = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ddAuthNetBankAccountType = New System.Windows.Forms.ComboBox()
        Me.txtAuthNetCountry = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtAuthNetDescription = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtAuthNetCompany = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtARBBillingMessage = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.ddAuthNetExpiresYear = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.imgARBHelp = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ucCardConnectTokenizer = New ucCardConnectTokenizer()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtArbEmail = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.daRevenueItemPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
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
        Me.txtFlatFee.Text = "0.00"
        pnlLayout.Controls.Add(Me.txtFlatFee)
        Me.txtBasePrice.Name = "txtBasePrice"
        Me.txtBasePrice.Text = "0.00"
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
        Me.txtQuantity.Text = "1.00"
        pnlLayout.Controls.Add(Me.txtQuantity)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        pnlLayout.Controls.Add(Me.ddRevenueItem)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Text = "0.00"
        pnlLayout.Controls.Add(Me.txtUnitPrice)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.txtNotes.Name = "txtNotes"
        pnlLayout.Controls.Add(Me.txtNotes)
        Me.ddBillingCycle.Name = "ddBillingCycle"
        pnlLayout.Controls.Add(Me.ddBillingCycle)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.cmdDone.Name = "cmdDone"
        pnlLayout.Controls.Add(Me.cmdDone)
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
        Me.chkBillManually.Name = "chkBillManually"
        pnlLayout.Controls.Add(Me.chkBillManually)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.ddAnchorDay.Name = "ddAnchorDay"
        pnlLayout.Controls.Add(Me.ddAnchorDay)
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
        Me.chkInactive.Name = "chkInactive"
        pnlLayout.Controls.Add(Me.chkInactive)
        Me.chkExpires.Name = "chkExpires"
        pnlLayout.Controls.Add(Me.chkExpires)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.dteDateExpires.Name = "dteDateExpires"
        pnlLayout.Controls.Add(Me.dteDateExpires)
        Me.ddAttention.Name = "ddAttention"
        pnlLayout.Controls.Add(Me.ddAttention)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.txtContract.Name = "txtContract"
        pnlLayout.Controls.Add(Me.txtContract)
        Me.dteDateInactive.Name = "dteDateInactive"
        pnlLayout.Controls.Add(Me.dteDateInactive)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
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
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.txtFairShare.Name = "txtFairShare"
        pnlLayout.Controls.Add(Me.txtFairShare)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.Label32.Name = "Label32"
        pnlLayout.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        pnlLayout.Controls.Add(Me.Label33)
        Me.Label34.Name = "Label34"
        pnlLayout.Controls.Add(Me.Label34)
        Me.Label35.Name = "Label35"
        pnlLayout.Controls.Add(Me.Label35)
        Me.Label36.Name = "Label36"
        pnlLayout.Controls.Add(Me.Label36)
        Me.Label37.Name = "Label37"
        pnlLayout.Controls.Add(Me.Label37)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.chkARB.Name = "chkARB"
        pnlLayout.Controls.Add(Me.chkARB)
        Me.GroupBox5.Name = "GroupBox5"
        pnlLayout.Controls.Add(Me.GroupBox5)
        Me.TabControl2.Name = "TabControl2"
        pnlLayout.Controls.Add(Me.TabControl2)
        Me.GroupBox6.Name = "GroupBox6"
        pnlLayout.Controls.Add(Me.GroupBox6)
        Me.ddAuthNetState.Name = "ddAuthNetState"
        pnlLayout.Controls.Add(Me.ddAuthNetState)
        Me.txtAuthNetPhone.Name = "txtAuthNetPhone"
        pnlLayout.Controls.Add(Me.txtAuthNetPhone)
        Me.txtAuthNetZip.Name = "txtAuthNetZip"
        pnlLayout.Controls.Add(Me.txtAuthNetZip)
        Me.txtAuthNetCity.Name = "txtAuthNetCity"
        pnlLayout.Controls.Add(Me.txtAuthNetCity)
        Me.txtAuthNetAddress.Name = "txtAuthNetAddress"
        pnlLayout.Controls.Add(Me.txtAuthNetAddress)
        Me.txtAuthNetLastName.Name = "txtAuthNetLastName"
        pnlLayout.Controls.Add(Me.txtAuthNetLastName)
        Me.txtAuthNetFirstName.Name = "txtAuthNetFirstName"
        pnlLayout.Controls.Add(Me.txtAuthNetFirstName)
        Me.Label43.Name = "Label43"
        pnlLayout.Controls.Add(Me.Label43)
        Me.Label42.Name = "Label42"
        pnlLayout.Controls.Add(Me.Label42)
        Me.Label41.Name = "Label41"
        pnlLayout.Controls.Add(Me.Label41)
        Me.Label40.Name = "Label40"
        pnlLayout.Controls.Add(Me.Label40)
        Me.Label39.Name = "Label39"
        pnlLayout.Controls.Add(Me.Label39)
        Me.Label38.Name = "Label38"
        pnlLayout.Controls.Add(Me.Label38)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.txtAuthNetCCNumber.Name = "txtAuthNetCCNumber"
        pnlLayout.Controls.Add(Me.txtAuthNetCCNumber)
        Me.Label46.Name = "Label46"
        pnlLayout.Controls.Add(Me.Label46)
        Me.ddAuthNetCCType.Name = "ddAuthNetCCType"
        pnlLayout.Controls.Add(Me.ddAuthNetCCType)
        Me.Label45.Name = "Label45"
        pnlLayout.Controls.Add(Me.Label45)
        Me.txtAuthNetCCPIN.Name = "txtAuthNetCCPIN"
        pnlLayout.Controls.Add(Me.txtAuthNetCCPIN)
        Me.Label47.Name = "Label47"
        pnlLayout.Controls.Add(Me.Label47)
        Me.Label48.Name = "Label48"
        pnlLayout.Controls.Add(Me.Label48)
        Me.Label49.Name = "Label49"
        pnlLayout.Controls.Add(Me.Label49)
        Me.ddAuthNetExpiresMonth.Name = "ddAuthNetExpiresMonth"
        pnlLayout.Controls.Add(Me.ddAuthNetExpiresMonth)
        Me.ComboBox3.Name = "ComboBox3"
        pnlLayout.Controls.Add(Me.ComboBox3)
        Me.txtAuthNetAccountNumber.Name = "txtAuthNetAccountNumber"
        pnlLayout.Controls.Add(Me.txtAuthNetAccountNumber)
        Me.txtAuthNetRoutingNumber.Name = "txtAuthNetRoutingNumber"
        pnlLayout.Controls.Add(Me.txtAuthNetRoutingNumber)
        Me.txtAuthNetBankName.Name = "txtAuthNetBankName"
        pnlLayout.Controls.Add(Me.txtAuthNetBankName)
        Me.txtAuthNetNameOnAccount.Name = "txtAuthNetNameOnAccount"
        pnlLayout.Controls.Add(Me.txtAuthNetNameOnAccount)
        Me.Label53.Name = "Label53"
        pnlLayout.Controls.Add(Me.Label53)
        Me.Label52.Name = "Label52"
        pnlLayout.Controls.Add(Me.Label52)
        Me.Label51.Name = "Label51"
        pnlLayout.Controls.Add(Me.Label51)
        Me.Label50.Name = "Label50"
        pnlLayout.Controls.Add(Me.Label50)
        Me.numExpiresYear.Name = "numExpiresYear"
        pnlLayout.Controls.Add(Me.numExpiresYear)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.ddAuthNetBankAccountType.Name = "ddAuthNetBankAccountType"
        pnlLayout.Controls.Add(Me.ddAuthNetBankAccountType)
        Me.txtAuthNetCountry.Name = "txtAuthNetCountry"
        pnlLayout.Controls.Add(Me.txtAuthNetCountry)
        Me.Label54.Name = "Label54"
        pnlLayout.Controls.Add(Me.Label54)
        Me.txtAuthNetDescription.Name = "txtAuthNetDescription"
        pnlLayout.Controls.Add(Me.txtAuthNetDescription)
        Me.Label56.Name = "Label56"
        pnlLayout.Controls.Add(Me.Label56)
        Me.txtAuthNetCompany.Name = "txtAuthNetCompany"
        pnlLayout.Controls.Add(Me.txtAuthNetCompany)
        Me.Label55.Name = "Label55"
        pnlLayout.Controls.Add(Me.Label55)
        Me.TextBox1.Name = "TextBox1"
        pnlLayout.Controls.Add(Me.TextBox1)
        Me.txtARBBillingMessage.Name = "txtARBBillingMessage"
        pnlLayout.Controls.Add(Me.txtARBBillingMessage)
        Me.Label44.Name = "Label44"
        pnlLayout.Controls.Add(Me.Label44)
        Me.ddPaymentType.Name = "ddPaymentType"
        pnlLayout.Controls.Add(Me.ddPaymentType)
        Me.ddAuthNetExpiresYear.Name = "ddAuthNetExpiresYear"
        pnlLayout.Controls.Add(Me.ddAuthNetExpiresYear)
        Me.Label64.Name = "Label64"
        pnlLayout.Controls.Add(Me.Label64)
        Me.Label63.Name = "Label63"
        pnlLayout.Controls.Add(Me.Label63)
        Me.Label62.Name = "Label62"
        pnlLayout.Controls.Add(Me.Label62)
        Me.Label61.Name = "Label61"
        pnlLayout.Controls.Add(Me.Label61)
        Me.Label60.Name = "Label60"
        pnlLayout.Controls.Add(Me.Label60)
        Me.Label59.Name = "Label59"
        pnlLayout.Controls.Add(Me.Label59)
        Me.Label58.Name = "Label58"
        pnlLayout.Controls.Add(Me.Label58)
        Me.Label57.Name = "Label57"
        pnlLayout.Controls.Add(Me.Label57)
        Me.imgARBHelp.Name = "imgARBHelp"
        pnlLayout.Controls.Add(Me.imgARBHelp)
        Me.Label65.Name = "Label65"
        pnlLayout.Controls.Add(Me.Label65)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        pnlLayout.Controls.Add(Me.lblTaxAmount)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.Text = "0.00"
        pnlLayout.Controls.Add(Me.txtTaxAmount)
        Me.Label66.Name = "Label66"
        pnlLayout.Controls.Add(Me.Label66)
        Me.TextBox2.Name = "TextBox2"
        pnlLayout.Controls.Add(Me.TextBox2)
        Me.ucCardConnectTokenizer.Name = "ucCardConnectTokenizer"
        pnlLayout.Controls.Add(Me.ucCardConnectTokenizer)
        Me.Label68.Name = "Label68"
        pnlLayout.Controls.Add(Me.Label68)
        Me.txtArbEmail.Name = "txtArbEmail"
        pnlLayout.Controls.Add(Me.txtArbEmail)
        Me.Label67.Name = "Label67"
        pnlLayout.Controls.Add(Me.Label67)
        Me.GroupBox3.Name = "GroupBox3"
        pnlLayout.Controls.Add(Me.GroupBox3)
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
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmBillingInsert"
    End Sub

End Class
