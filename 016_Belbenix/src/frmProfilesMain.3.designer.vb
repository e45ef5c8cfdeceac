Partial Class frmProfilesMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.ddPreferredBillingMethod.Location = New System.Drawing.Point(216, 200)
        Me.ddPreferredBillingMethod.Name = "ddPreferredBillingMethod"
        Me.ddPreferredBillingMethod.Size = New System.Drawing.Size(170, 26)
        Me.ddPreferredBillingMethod.TabIndex = 99
        '
        'txtExternalId
        '
        Me.txtExternalId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExternalId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.ExternalId", True))
        Me.txtExternalId.Location = New System.Drawing.Point(510, 16)
        Me.txtExternalId.MaxLength = 150
        Me.txtExternalId.Name = "txtExternalId"
        Me.txtExternalId.Size = New System.Drawing.Size(218, 26)
        Me.txtExternalId.TabIndex = 0
        Me.txtExternalId.Visible = False
        '
        'lblExternalId
        '
        Me.lblExternalId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExternalId.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExternalId.Location = New System.Drawing.Point(235, 17)
        Me.lblExternalId.Name = "lblExternalId"
        Me.lblExternalId.Size = New System.Drawing.Size(269, 20)
        Me.lblExternalId.TabIndex = 98
        Me.lblExternalId.Text = "External Id"
        Me.lblExternalId.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblExternalId.Visible = False
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(628, 184)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 16)
        Me.Label61.TabIndex = 58
        Me.Label61.Text = "Birth Date"
        '
        'dteBirthDate
        '
        Me.dteBirthDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsProfiles1, "Profile.BirthDate", True))
        Me.dteBirthDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteBirthDate.Location = New System.Drawing.Point(628, 200)
        Me.dteBirthDate.Name = "dteBirthDate"
        Me.dteBirthDate.Size = New System.Drawing.Size(114, 26)
        Me.dteBirthDate.TabIndex = 15
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(524, 184)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 16)
        Me.Label60.TabIndex = 56
        Me.Label60.Text = "Gender"
        '
        'ddGender
        '
        Me.ddGender.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Gender", True))
        Me.ddGender.FormattingEnabled = True
        Me.ddGender.Items.AddRange(New Object() {"", "Male", "Female"})
        Me.ddGender.Location = New System.Drawing.Point(524, 200)
        Me.ddGender.Name = "ddGender"
        Me.ddGender.Size = New System.Drawing.Size(96, 26)
        Me.ddGender.TabIndex = 14
        '
        'txtCustomers
        '
        Me.txtCustomers.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Customers", True))
        Me.txtCustomers.Location = New System.Drawing.Point(394, 200)
        Me.txtCustomers.MaxLength = 50
        Me.txtCustomers.Name = "txtCustomers"
        Me.txtCustomers.Size = New System.Drawing.Size(122, 26)
        Me.txtCustomers.TabIndex = 13
        Me.txtCustomers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(394, 184)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(133, 16)
        Me.Label59.TabIndex = 54
        Me.Label59.Text = "Num of Customers"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(24, 184)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(192, 16)
        Me.Label50.TabIndex = 52
        Me.Label50.Text = "Preferred Method of Contact"
        '
        'chkNoFax
        '
        Me.chkNoFax.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.NoFax", True))
        Me.chkNoFax.Location = New System.Drawing.Point(312, 40)
        Me.chkNoFax.Name = "chkNoFax"
        Me.chkNoFax.Size = New System.Drawing.Size(160, 24)
        Me.chkNoFax.TabIndex = 3
        Me.chkNoFax.Text = "Do Not Send Fax"
        '
        'CheckBox1
        '
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.NoEmail", True))
        Me.CheckBox1.Location = New System.Drawing.Point(144, 40)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 24)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Do Not Send E-Mail"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEmployeesPT)
        Me.GroupBox1.Controls.Add(Me.txtEmployeesFT)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Location = New System.Drawing.Point(600, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 96)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Employees"
        '
        'txtEmployeesPT
        '
        Me.txtEmployeesPT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.EmployeesPT", True))
        Me.txtEmployeesPT.Location = New System.Drawing.Point(80, 56)
        Me.txtEmployeesPT.Name = "txtEmployeesPT"
        Me.txtEmployeesPT.Size = New System.Drawing.Size(48, 26)
        Me.txtEmployeesPT.TabIndex = 1
        '
        'txtEmployeesFT
        '
        Me.txtEmployeesFT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.EmployeesFT", True))
        Me.txtEmployeesFT.Location = New System.Drawing.Point(80, 24)
        Me.txtEmployeesFT.Name = "txtEmployeesFT"
        Me.txtEmployeesFT.Size = New System.Drawing.Size(48, 26)
        Me.txtEmployeesFT.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 14)
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Part Time"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 16)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "Full Time"
        '
        'txtSSN
        '
        Me.txtSSN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.SSN", True))
        Me.txtSSN.Location = New System.Drawing.Point(440, 80)
        Me.txtSSN.MaxLength = 50
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(152, 26)
        Me.txtSSN.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(440, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 16)
        Me.Label41.TabIndex = 49
        Me.Label41.Text = "SSN"
        '
        'txtTaxID
        '
        Me.txtTaxID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.TaxID", True))
        Me.txtTaxID.Location = New System.Drawing.Point(440, 120)
        Me.txtTaxID.MaxLength = 50
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(152, 26)
        Me.txtTaxID.TabIndex = 9
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(440, 104)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(160, 16)
        Me.Label42.TabIndex = 50
        Me.Label42.Text = "Tax ID"
        '
        'chkBillManually
        '
        Me.chkBillManually.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.BillManually", True))
        Me.chkBillManually.Location = New System.Drawing.Point(24, 40)
        Me.chkBillManually.Name = "chkBillManually"
        Me.chkBillManually.Size = New System.Drawing.Size(112, 24)
        Me.chkBillManually.TabIndex = 1
        Me.chkBillManually.Text = "Bill Manually"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(24, 144)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 16)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "DBA"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(232, 104)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(208, 16)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "Preferred Method Of Payment"
        '
        'ddPreferredMethodOfPayment
        '
        Me.ddPreferredMethodOfPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.PreferredPaymentMethod", True))
        Me.ddPreferredMethodOfPayment.FormattingEnabled = True
        Me.ddPreferredMethodOfPayment.Items.AddRange(New Object() {"Check", "Cash", "Credit Card"})
        Me.ddPreferredMethodOfPayment.Location = New System.Drawing.Point(232, 120)
        Me.ddPreferredMethodOfPayment.MaxLength = 50
        Me.ddPreferredMethodOfPayment.Name = "ddPreferredMethodOfPayment"
        Me.ddPreferredMethodOfPayment.Size = New System.Drawing.Size(200, 26)
        Me.ddPreferredMethodOfPayment.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(24, 104)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(112, 16)
        Me.Label37.TabIndex = 33
        Me.Label37.Text = "Credit Rating"
        '
        'ddCreditRating
        '
        Me.ddCreditRating.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.CreditRating", True))
        Me.ddCreditRating.FormattingEnabled = True
        Me.ddCreditRating.Items.AddRange(New Object() {"Good", "Average", "Bad"})
        Me.ddCreditRating.Location = New System.Drawing.Point(24, 120)
        Me.ddCreditRating.MaxLength = 50
        Me.ddCreditRating.Name = "ddCreditRating"
        Me.ddCreditRating.Size = New System.Drawing.Size(200, 26)
        Me.ddCreditRating.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(232, 64)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 16)
        Me.Label36.TabIndex = 31
        Me.Label36.Text = "Assigned To"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(24, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 30
        Me.Label35.Text = "Sold By"
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsProfiles1, "Profile.AssignedTo", True))
        Me.ddAssignedTo.DataSource = Me.DsUserPickList2
        Me.ddAssignedTo.DisplayMember = "Users.UserName"
        Me.ddAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAssignedTo.FormattingEnabled = True
        Me.ddAssignedTo.Location = New System.Drawing.Point(232, 80)
        Me.ddAssignedTo.MaxLength = 50
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(200, 26)
        Me.ddAssignedTo.TabIndex = 5
        Me.ddAssignedTo.ValueMember = "Users.UserNum"
        '
        'ddSoldBy
        '
        Me.ddSoldBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsProfiles1, "Profile.SoldBy", True))
        Me.ddSoldBy.DataSource = Me.DsUserPickList1
        Me.ddSoldBy.DisplayMember = "Users.UserName"
        Me.ddSoldBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSoldBy.FormattingEnabled = True
        Me.ddSoldBy.Location = New System.Drawing.Point(24, 80)
        Me.ddSoldBy.MaxLength = 50
        Me.ddSoldBy.Name = "ddSoldBy"
        Me.ddSoldBy.Size = New System.Drawing.Size(200, 26)
        Me.ddSoldBy.TabIndex = 4
        Me.ddSoldBy.ValueMember = "Users.UserNum"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(154, 229)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 16)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "Date Inactive"
        '
        'dteDateInactive
        '
        Me.dteDateInactive.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsProfiles1, "Profile.DateInactive", True))
        Me.dteDateInactive.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateInactive.Location = New System.Drawing.Point(154, 245)
        Me.dteDateInactive.Name = "dteDateInactive"
        Me.dteDateInactive.Size = New System.Drawing.Size(120, 26)
        Me.dteDateInactive.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 16)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "PROFILE'S DETAILS:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkInactive
        '
        Me.chkInactive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.Inactive", True))
        Me.chkInactive.Location = New System.Drawing.Point(26, 245)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(120, 24)
        Me.chkInactive.TabIndex = 16
        Me.chkInactive.Text = "Inactive Profile"
        '
        'grpProfileType
        '
        Me.grpProfileType.BackColor = System.Drawing.SystemColors.Window
        Me.grpProfileType.Controls.Add(Me.lblSal6)
        Me.grpProfileType.Controls.Add(Me.txtSal6)
        Me.grpProfileType.Controls.Add(Me.lblSalInformal)
        Me.grpProfileType.Controls.Add(Me.txtSalInformal)
        Me.grpProfileType.Controls.Add(Me.lblSalMailingLabel)
        Me.grpProfileType.Controls.Add(Me.txtSalMailingLabel)
        Me.grpProfileType.Controls.Add(Me.lblSal5)
        Me.grpProfileType.Controls.Add(Me.txtSal5)
        Me.grpProfileType.Controls.Add(Me.lblSal4)
        Me.grpProfileType.Controls.Add(Me.txtSal4)
        Me.grpProfileType.Controls.Add(Me.lblSalFormal)
        Me.grpProfileType.Controls.Add(Me.txtSalFormal)
        Me.grpProfileType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.grpProfileType.Location = New System.Drawing.Point(24, 275)
        Me.grpProfileType.Name = "grpProfileType"
        Me.grpProfileType.Size = New System.Drawing.Size(712, 176)
        Me.grpProfileType.TabIndex = 18
        Me.grpProfileType.TabStop = False
        Me.grpProfileType.Text = "Salutations"
        '
        'lblSal6
        '
        Me.lblSal6.Location = New System.Drawing.Point(8, 152)
        Me.lblSal6.Name = "lblSal6"
        Me.lblSal6.Size = New System.Drawing.Size(88, 16)
        Me.lblSal6.TabIndex = 11
        Me.lblSal6.Text = "Salutation 6"
        '
        'txtSal6
        '
        Me.txtSal6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Sal6", True))
        Me.txtSal6.Location = New System.Drawing.Point(112, 144)
        Me.txtSal6.MaxLength = 100
        Me.txtSal6.Name = "txtSal6"
        Me.txtSal6.Size = New System.Drawing.Size(592, 26)
        Me.txtSal6.TabIndex = 5
        '
        'lblSalInformal
        '
        Me.lblSalInformal.Location = New System.Drawing.Point(8, 56)
        Me.lblSalInformal.Name = "lblSalInformal"
        Me.lblSalInformal.Size = New System.Drawing.Size(64, 16)
        Me.lblSalInformal.TabIndex = 9
        Me.lblSalInformal.Text = "Informal"
        '
        'txtSalInformal
        '
        Me.txtSalInformal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.SalInformal", True))
        Me.txtSalInformal.Location = New System.Drawing.Point(112, 48)
        Me.txtSalInformal.MaxLength = 100
        Me.txtSalInformal.Name = "txtSalInformal"
        Me.txtSalInformal.Size = New System.Drawing.Size(592, 26)
        Me.txtSalInformal.TabIndex = 1
        '
        'lblSalMailingLabel
        '
        Me.lblSalMailingLabel.Location = New System.Drawing.Point(8, 80)
        Me.lblSalMailingLabel.Name = "lblSalMailingLabel"
        Me.lblSalMailingLabel.Size = New System.Drawing.Size(96, 16)
        Me.lblSalMailingLabel.TabIndex = 7
        Me.lblSalMailingLabel.Text = "Mailing Label"
        '
        'txtSalMailingLabel
        '
        Me.txtSalMailingLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.SalMailLabel", True))
        Me.txtSalMailingLabel.Location = New System.Drawing.Point(112, 72)
        Me.txtSalMailingLabel.MaxLength = 100
        Me.txtSalMailingLabel.Name = "txtSalMailingLabel"
        Me.txtSalMailingLabel.Size = New System.Drawing.Size(592, 26)
        Me.txtSalMailingLabel.TabIndex = 2
        '
        'lblSal5
        '
        Me.lblSal5.Location = New System.Drawing.Point(8, 128)
        Me.lblSal5.Name = "lblSal5"
        Me.lblSal5.Size = New System.Drawing.Size(96, 16)
        Me.lblSal5.TabIndex = 5
        Me.lblSal5.Text = "Salutation 5"
        '
        'txtSal5
        '
        Me.txtSal5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Sal5", True))
        Me.txtSal5.Location = New System.Drawing.Point(112, 120)
        Me.txtSal5.MaxLength = 100
        Me.txtSal5.Name = "txtSal5"
        Me.txtSal5.Size = New System.Drawing.Size(592, 26)
        Me.txtSal5.TabIndex = 4
        '
        'lblSal4
        '
        Me.lblSal4.Location = New System.Drawing.Point(8, 104)
        Me.lblSal4.Name = "lblSal4"
        Me.lblSal4.Size = New System.Drawing.Size(88, 16)
        Me.lblSal4.TabIndex = 3
        Me.lblSal4.Text = "Salutation 4"
        '
        'txtSal4
        '
        Me.txtSal4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Sal4", True))
        Me.txtSal4.Location = New System.Drawing.Point(112, 96)
        Me.txtSal4.MaxLength = 100
        Me.txtSal4.Name = "txtSal4"
        Me.txtSal4.Size = New System.Drawing.Size(592, 26)
        Me.txtSal4.TabIndex = 3
        '
        'lblSalFormal
        '
        Me.lblSalFormal.Location = New System.Drawing.Point(8, 32)
        Me.lblSalFormal.Name = "lblSalFormal"
        Me.lblSalFormal.Size = New System.Drawing.Size(64, 16)
        Me.lblSalFormal.TabIndex = 1
        Me.lblSalFormal.Text = "Formal"
        '
        'txtSalFormal
        '
        Me.txtSalFormal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.SalFormal", True))
        Me.txtSalFormal.Location = New System.Drawing.Point(112, 24)
        Me.txtSalFormal.MaxLength = 100
        Me.txtSalFormal.Name = "txtSalFormal"
        Me.txtSalFormal.Size = New System.Drawing.Size(592, 26)
        Me.txtSalFormal.TabIndex = 0
        '
        'txtDBA
        '
        Me.txtDBA.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.DBA", True))
        Me.txtDBA.Location = New System.Drawing.Point(24, 160)
        Me.txtDBA.MaxLength = 150
        Me.txtDBA.Name = "txtDBA"
        Me.txtDBA.Size = New System.Drawing.Size(712, 26)
        Me.txtDBA.TabIndex = 11
        '
        'ddPreferredContact
        '
        Me.ddPreferredContact.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.PreferedContact", True))
        Me.ddPreferredContact.FormattingEnabled = True
        Me.ddPreferredContact.Items.AddRange(New Object() {"", "E-Mail", "Fax", "Standard Mail", "Phone"})
        Me.ddPreferredContact.Location = New System.Drawing.Point(24, 200)
        Me.ddPreferredContact.Name = "ddPreferredContact"
        Me.ddPreferredContact.Size = New System.Drawing.Size(184, 26)
        Me.ddPreferredContact.TabIndex = 12
        '
        'tpPhoneNumbers
        '
        Me.tpPhoneNumbers.Location = New System.Drawing.Point(4, 23)
        Me.tpPhoneNumbers.Name = "tpPhoneNumbers"
        Me.tpPhoneNumbers.Size = New System.Drawing.Size(765, 470)
        Me.tpPhoneNumbers.TabIndex = 7
        Me.tpPhoneNumbers.Text = "Phone #'s"
        Me.tpPhoneNumbers.UseVisualStyleBackColor = True
        '
        'tpAddresses
        '
        Me.tpAddresses.Location = New System.Drawing.Point(4, 23)
        Me.tpAddresses.Name = "tpAddresses"
        Me.tpAddresses.Size = New System.Drawing.Size(765, 470)
        Me.tpAddresses.TabIndex = 8
        Me.tpAddresses.Text = "Addresses"
        Me.tpAddresses.UseVisualStyleBackColor = True
        '
        'tpRelatedProfiles
        '
        Me.tpRelatedProfiles.Location = New System.Drawing.Point(4, 23)
        Me.tpRelatedProfiles.Name = "tpRelatedProfiles"
        Me.tpRelatedProfiles.Size = New System.Drawing.Size(765, 470)
        Me.tpRelatedProfiles.TabIndex = 6
        Me.tpRelatedProfiles.Text = "Related Profiles"
        Me.tpRelatedProfiles.UseVisualStyleBackColor = True
        '
        'tpContacts
        '
        Me.tpContacts.Location = New System.Drawing.Point(4, 23)
        Me.tpContacts.Name = "tpContacts"
        Me.tpContacts.Size = New System.Drawing.Size(765, 470)
        Me.tpContacts.TabIndex = 2
        Me.tpContacts.Text = "Contacts"
        Me.tpContacts.UseVisualStyleBackColor = True
        '
        'tpAffiliationCodes
        '
        Me.tpAffiliationCodes.Controls.Add(Me.tblAffCodeMain)
        Me.tpAffiliationCodes.Location = New System.Drawing.Point(4, 23)
        Me.tpAffiliationCodes.Name = "tpAffiliationCodes"
        Me.tpAffiliationCodes.Size = New System.Drawing.Size(765, 470)
        Me.tpAffiliationCodes.TabIndex = 3
        Me.tpAffiliationCodes.Text = "Affiliations"
        Me.tpAffiliationCodes.UseVisualStyleBackColor = True
        '
        'tblAffCodeMain
        '
        Me.tblAffCodeMain.ColumnCount = 3
        Me.tblAffCodeMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.99999!))
        Me.tblAffCodeMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblAffCodeMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00001!))
        Me.tblAffCodeMain.Controls.Add(Me.tblAffCodeAddRemove, 1, 1)
        Me.tblAffCodeMain.Controls.Add(Me.lblAffCodeTitle, 0, 0)
        Me.tblAffCodeMain.Controls.Add(Me.trvAffCodes, 0, 1)
        Me.tblAffCodeMain.Controls.Add(Me.Label20, 2, 0)
        Me.tblAffCodeMain.Controls.Add(Me.trvSelectedAffCodes, 2, 1)
        Me.tblAffCodeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblAffCodeMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblAffCodeMain.Location = New System.Drawing.Point(0, 0)
        Me.tblAffCodeMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblAffCodeMain.Name = "tblAffCodeMain"
        Me.tblAffCodeMain.Padding = New System.Windows.Forms.Padding(0, 30, 0, 0)
        Me.tblAffCodeMain.RowCount = 2
        Me.tblAffCodeMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblAffCodeMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblAffCodeMain.Size = New System.Drawing.Size(765, 470)
        Me.tblAffCodeMain.TabIndex = 39
        '
        'tblAffCodeAddRemove
        '
        Me.tblAffCodeAddRemove.AutoSize = True
        Me.tblAffCodeAddRemove.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblAffCodeAddRemove.ColumnCount = 1
        Me.tblAffCodeAddRemove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblAffCodeAddRemove.Controls.Add(Me.cmdRemove, 0, 1)
        Me.tblAffCodeAddRemove.Controls.Add(Me.cmdAdd, 0, 0)
        Me.tblAffCodeAddRemove.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblAffCodeAddRemove.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblAffCodeAddRemove.Location = New System.Drawing.Point(329, 96)
        Me.tblAffCodeAddRemove.Margin = New System.Windows.Forms.Padding(0, 50, 0, 0)
        Me.tblAffCodeAddRemove.Name = "tblAffCodeAddRemove"
        Me.tblAffCodeAddRemove.RowCount = 2
        Me.tblAffCodeAddRemove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblAffCodeAddRemove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblAffCodeAddRemove.Size = New System.Drawing.Size(106, 58)
        Me.tblAffCodeAddRemove.TabIndex = 40
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(3, 32)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(100, 23)
        Me.cmdRemove.TabIndex = 26
        Me.cmdRemove.Text = "<<  Remove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(3, 3)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(100, 23)
        Me.cmdAdd.TabIndex = 25
        Me.cmdAdd.Text = "Add  >>"
        '
        'lblAffCodeTitle
        '
        Me.lblAffCodeTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAffCodeTitle.Location = New System.Drawing.Point(3, 30)
        Me.lblAffCodeTitle.Name = "lblAffCodeTitle"
        Me.lblAffCodeTitle.Size = New System.Drawing.Size(200, 16)
        Me.lblAffCodeTitle.TabIndex = 22
        Me.lblAffCodeTitle.Text = "AVAILABLE AFFILIATIONS:"
        Me.lblAffCodeTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'trvAffCodes
        '
        Me.trvAffCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvAffCodes.FullRowSelect = True
        Me.trvAffCodes.Location = New System.Drawing.Point(3, 49)
        Me.trvAffCodes.Name = "trvAffCodes"
        Me.trvAffCodes.Size = New System.Drawing.Size(323, 418)
        Me.trvAffCodes.TabIndex = 37
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(594, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 16)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "PROFILE BELONGS TO:"
        '
        'trvSelectedAffCodes
        '
        Me.trvSelectedAffCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvSelectedAffCodes.Location = New System.Drawing.Point(438, 49)
        Me.trvSelectedAffCodes.Name = "trvSelectedAffCodes"
        Me.trvSelectedAffCodes.Size = New System.Drawing.Size(324, 418)
        Me.trvSelectedAffCodes.TabIndex = 41
        '
        'tpCommittees
        '
        Me.tpCommittees.Controls.Add(Me.lblCommitteesDisabledOverlay)
        Me.tpCommittees.Controls.Add(Me.Label48)
        Me.tpCommittees.Controls.Add(Me.dgCommittees)
        Me.tpCommittees.Location = New System.Drawing.Point(4, 42)
        Me.tpCommittees.Name = "tpCommittees"
        Me.tpCommittees.Size = New System.Drawing.Size(765, 451)
        Me.tpCommittees.TabIndex = 19
        Me.tpCommittees.Text = "Committees"
        Me.tpCommittees.UseVisualStyleBackColor = True
        '
        'lblCommitteesDisabledOverlay
        '
        Me.lblCommitteesDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCommitteesDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblCommitteesDisabledOverlay.Name = "lblCommitteesDisabledOverlay"
        Me.lblCommitteesDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblCommitteesDisabledOverlay.Size = New System.Drawing.Size(765, 451)
        Me.lblCommitteesDisabledOverlay.TabIndex = 50
        Me.lblCommitteesDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
    "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100."
        Me.lblCommitteesDisabledOverlay.Visible = False
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(296, 23)
        Me.Label48.TabIndex = 23
        Me.Label48.Text = "PROFILE'S COMMITTEES:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dgCommittees
        '
        Me.dgCommittees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCommittees.CaptionVisible = False
        Me.dgCommittees.DataMember = "CommitteeMember"
        Me.dgCommittees.DataSource = Me.DsProfileCommittees1
        Me.dgCommittees.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCommittees.Location = New System.Drawing.Point(8, 26)
        Me.dgCommittees.Name = "dgCommittees"
        Me.dgCommittees.ReadOnly = True
        Me.dgCommittees.RowHeaderWidth = 25
        Me.dgCommittees.Size = New System.Drawing.Size(762, 566)
        Me.dgCommittees.TabIndex = 0
        Me.dgCommittees.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dgCommittees
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridBoolColumn1, Me.DataGridTextBoxColumn3})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "CommitteeMember"
        Me.DataGridTableStyle1.RowHeaderWidth = 25
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Committee Name"
        Me.DataGridTextBoxColumn1.MappingName = "Name"
        Me.DataGridTextBoxColumn1.Width = 300
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Title"
        Me.DataGridTextBoxColumn2.MappingName = "Title"
        Me.DataGridTextBoxColumn2.Width = 150
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.HeaderText = "Active"
        Me.DataGridBoolColumn1.MappingName = "Active"
        Me.DataGridBoolColumn1.Width = 110
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Organization"
        Me.DataGridTextBoxColumn3.MappingName = "OrgASF"
        Me.DataGridTextBoxColumn3.Width = 300
        '
        'tpTasks
        '
        Me.tpTasks.Location = New System.Drawing.Point(4, 42)
        Me.tpTasks.Name = "tpTasks"
        Me.tpTasks.Size = New System.Drawing.Size(765, 451)
        Me.tpTasks.TabIndex = 13
        Me.tpTasks.Text = "Tasks"
        Me.tpTasks.UseVisualStyleBackColor = True
        '
        'tpNotes
        '
        Me.tpNotes.Controls.Add(Me.txtProfileNotes)
        Me.tpNotes.Controls.Add(Me.pnlNotesTop)
        Me.tpNotes.Location = New System.Drawing.Point(4, 42)
        Me.tpNotes.Name = "tpNotes"
        Me.tpNotes.Size = New System.Drawing.Size(765, 451)
        Me.tpNotes.TabIndex = 15
        Me.tpNotes.Text = "Notes"
        Me.tpNotes.UseVisualStyleBackColor = True
        '
        'txtProfileNotes
        '
        Me.txtProfileNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfileNotes1, "ProfileNotes.Notes", True))
        Me.txtProfileNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProfileNotes.Location = New System.Drawing.Point(0, 67)
        Me.txtProfileNotes.Multiline = True
        Me.txtProfileNotes.Name = "txtProfileNotes"
        Me.txtProfileNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProfileNotes.Size = New System.Drawing.Size(765, 384)
        Me.txtProfileNotes.TabIndex = 0
        '
        'pnlNotesTop
        '
        Me.pnlNotesTop.Controls.Add(Me.Label14)
        Me.pnlNotesTop.Controls.Add(Me.Label6)
        Me.pnlNotesTop.Controls.Add(Me.cmdSaveNotes)
        Me.pnlNotesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNotesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotesTop.Name = "pnlNotesTop"
        Me.pnlNotesTop.Size = New System.Drawing.Size(765, 67)
        Me.pnlNotesTop.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(224, 16)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Profile Notes"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 23)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "PROFILE'S NOTES:"
        '
        'cmdSaveNotes
        '
        Me.cmdSaveNotes.Location = New System.Drawing.Point(594, 33)
        Me.cmdSaveNotes.Name = "cmdSaveNotes"
        Me.cmdSaveNotes.Size = New System.Drawing.Size(168, 23)
        Me.cmdSaveNotes.TabIndex = 1
        Me.cmdSaveNotes.Text = "Save Profile Notes"
        Me.cmdSaveNotes.Visible = False
        '
        'tpMember
        '
        Me.tpMember.Controls.Add(Me.lblMembershipLevel)
        Me.tpMember.Controls.Add(Me.cbMembershipLevel)
        Me.tpMember.Controls.Add(Me.cmdSaveMemberInfo)
        Me.tpMember.Controls.Add(Me.Label22)
        Me.tpMember.Controls.Add(Me.txtMemberNotes)
        Me.tpMember.Controls.Add(Me.chkMemberInactive)
        Me.tpMember.Controls.Add(Me.ddMemberSource)
        Me.tpMember.Controls.Add(Me.Label27)
        Me.tpMember.Controls.Add(Me.Label21)
        Me.tpMember.Controls.Add(Me.dteMemberSince)
        Me.tpMember.Controls.Add(Me.Label18)
        Me.tpMember.Location = New System.Drawing.Point(4, 42)
        Me.tpMember.Name = "tpMember"
        Me.tpMember.Size = New System.Drawing.Size(765, 451)
        Me.tpMember.TabIndex = 9
        Me.tpMember.Text = "Member"
        Me.tpMember.UseVisualStyleBackColor = True
        '
        'lblMembershipLevel
        '
        Me.lblMembershipLevel.Location = New System.Drawing.Point(416, 40)
        Me.lblMembershipLevel.Name = "lblMembershipLevel"
        Me.lblMembershipLevel.Size = New System.Drawing.Size(174, 16)
        Me.lblMembershipLevel.TabIndex = 48
        Me.lblMembershipLevel.Text = "Membership Level"
        '
        'cbMembershipLevel
        '
        Me.cbMembershipLevel.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsProfiles1, "Profile.MembershipLevelId", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbMembershipLevel.DisplayMember = "MembershipLevelId"
        Me.cbMembershipLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMembershipLevel.FormattingEnabled = True
        Me.cbMembershipLevel.Location = New System.Drawing.Point(419, 56)
        Me.cbMembershipLevel.Name = "cbMembershipLevel"
        Me.cbMembershipLevel.Size = New System.Drawing.Size(211, 26)
        Me.cbMembershipLevel.TabIndex = 47
        Me.cbMembershipLevel.ValueMember = "MembershipLevelId"
        '
        'cmdSaveMemberInfo
        '
        Me.cmdSaveMemberInfo.Location = New System.Drawing.Point(573, 12)
        Me.cmdSaveMemberInfo.Name = "cmdSaveMemberInfo"
        Me.cmdSaveMemberInfo.Size = New System.Drawing.Size(192, 23)
        Me.cmdSaveMemberInfo.TabIndex = 46
        Me.cmdSaveMemberInfo.Text = "Save Member Information"
        Me.cmdSaveMemberInfo.Visible = False
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(16, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(176, 16)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Member Notes"
        '
        'txtMemberNotes
        '
        Me.txtMemberNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemberNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsMember1, "Member.Notes", True))
        Me.txtMemberNotes.Location = New System.Drawing.Point(16, 136)
        Me.txtMemberNotes.MaxLength = 4000
        Me.txtMemberNotes.Multiline = True
        Me.txtMemberNotes.Name = "txtMemberNotes"
        Me.txtMemberNotes.Size = New System.Drawing.Size(749, 359)
        Me.txtMemberNotes.TabIndex = 44
        '
        'chkMemberInactive
        '
        Me.chkMemberInactive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsMember1, "Member.Inactive", True))
        Me.chkMemberInactive.Location = New System.Drawing.Point(200, 56)
        Me.chkMemberInactive.Name = "chkMemberInactive"
        Me.chkMemberInactive.Size = New System.Drawing.Size(128, 24)
        Me.chkMemberInactive.TabIndex = 33
        Me.chkMemberInactive.Text = "Inactive Member"
        Me.chkMemberInactive.Visible = False
        '
        'ddMemberSource
        '
        Me.ddMemberSource.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsMember1, "Member.MemberSource", True))
        Me.ddMemberSource.FormattingEnabled = True
        Me.ddMemberSource.Location = New System.Drawing.Point(16, 96)
        Me.ddMemberSource.Name = "ddMemberSource"
        Me.ddMemberSource.Size = New System.Drawing.Size(312, 26)
        Me.ddMemberSource.TabIndex = 32
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(16, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 16)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Member Source"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 16)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Member Since"
        '
        'dteMemberSince
        '
        Me.dteMemberSince.CustomFormat = "MM/dd/yyyy"
        Me.dteMemberSince.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsMember1, "Member.MemberSince", True))
        Me.dteMemberSince.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteMemberSince.Location = New System.Drawing.Point(16, 56)
        Me.dteMemberSince.Name = "dteMemberSince"
        Me.dteMemberSince.Size = New System.Drawing.Size(176, 26)
        Me.dteMemberSince.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(240, 23)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "MEMBER INFORMATION:"
        '
        'tpMemberActivity
        '
        Me.tpMemberActivity.Location = New System.Drawing.Point(4, 42)
        Me.tpMemberActivity.Name = "tpMemberActivity"
        Me.tpMemberActivity.Size = New System.Drawing.Size(765, 451)
        Me.tpMemberActivity.TabIndex = 10
        Me.tpMemberActivity.Text = "Member Activity"
        Me.tpMemberActivity.UseVisualStyleBackColor = True
        '
        'tpListings
        '
        Me.tpListings.Location = New System.Drawing.Point(4, 42)
        Me.tpListings.Name = "tpListings"
        Me.tpListings.Size = New System.Drawing.Size(765, 451)
        Me.tpListings.TabIndex = 17
        Me.tpListings.Text = "Listings"
        Me.tpListings.UseVisualStyleBackColor = True
        '
        'tpWeb
        '
        Me.tpWeb.Location = New System.Drawing.Point(4, 42)
        Me.tpWeb.Name = "tpWeb"
        Me.tpWeb.Size = New System.Drawing.Size(765, 451)
        Me.tpWeb.TabIndex = 5
        Me.tpWeb.Text = "Web"
        Me.tpWeb.UseVisualStyleBackColor = True
        '
        'tpReferrals
        '
        Me.tpReferrals.Location = New System.Drawing.Point(4, 42)
        Me.tpReferrals.Name = "tpReferrals"
        Me.tpReferrals.Size = New System.Drawing.Size(765, 451)
        Me.tpReferrals.TabIndex = 11
        Me.tpReferrals.Text = "Referrals"
        Me.tpReferrals.UseVisualStyleBackColor = True
        '
        'tpBilling
        '
        Me.tpBilling.Location = New System.Drawing.Point(4, 42)
        Me.tpBilling.Name = "tpBilling"
        Me.tpBilling.Size = New System.Drawing.Size(765, 451)
        Me.tpBilling.TabIndex = 16
        Me.tpBilling.Text = "Billing"
        Me.tpBilling.UseVisualStyleBackColor = True
        '
        'tpTransactions
        '
        Me.tpTransactions.Location = New System.Drawing.Point(4, 61)
        Me.tpTransactions.Name = "tpTransactions"
        Me.tpTransactions.Size = New System.Drawing.Size(765, 432)
        Me.tpTransactions.TabIndex = 21
        Me.tpTransactions.Text = "Transactions"
        Me.tpTransactions.UseVisualStyleBackColor = True
        '
        'tpEvents
        '
        Me.tpEvents.Location = New System.Drawing.Point(4, 61)
        Me.tpEvents.Name = "tpEvents"
        Me.tpEvents.Size = New System.Drawing.Size(765, 432)
        Me.tpEvents.TabIndex = 12
        Me.tpEvents.Text = "Events"
        Me.tpEvents.UseVisualStyleBackColor = True
        '
        'tpCustomInfo
        '
        Me.tpCustomInfo.Location = New System.Drawing.Point(4, 61)
        Me.tpCustomInfo.Name = "tpCustomInfo"
        Me.tpCustomInfo.Size = New System.Drawing.Size(765, 432)
        Me.tpCustomInfo.TabIndex = 4
        Me.tpCustomInfo.Text = "Custom Info"
        Me.tpCustomInfo.UseVisualStyleBackColor = True
        '
        'tpEntity
        '
        Me.tpEntity.Location = New System.Drawing.Point(4, 61)
        Me.tpEntity.Name = "tpEntity"
        Me.tpEntity.Size = New System.Drawing.Size(765, 432)
        Me.tpEntity.TabIndex = 22
        Me.tpEntity.Text = "Entity"
        Me.tpEntity.UseVisualStyleBackColor = True
        '
        'tpCapWiz
        '
        Me.tpCapWiz.Location = New System.Drawing.Point(4, 61)
        Me.tpCapWiz.Name = "tpCapWiz"
        Me.tpCapWiz.Size = New System.Drawing.Size(765, 432)
        Me.tpCapWiz.TabIndex = 23
        Me.tpCapWiz.Text = "CapWiz"
        Me.tpCapWiz.UseVisualStyleBackColor = True
        '
        'tpCivicData
        '
        Me.tpCivicData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpCivicData.Location = New System.Drawing.Point(4, 61)
        Me.tpCivicData.Name = "tpCivicData"
        Me.tpCivicData.Size = New System.Drawing.Size(765, 432)
        Me.tpCivicData.TabIndex = 29
        Me.tpCivicData.Text = "Civic Data"
        Me.tpCivicData.UseVisualStyleBackColor = True
        '
        'tpCustomURL
        '
        Me.tpCustomURL.Location = New System.Drawing.Point(4, 61)
        Me.tpCustomURL.Name = "tpCustomURL"
        Me.tpCustomURL.Size = New System.Drawing.Size(765, 432)
        Me.tpCustomURL.TabIndex = 24
        Me.tpCustomURL.Text = "Custom URL"
        Me.tpCustomURL.UseVisualStyleBackColor = True
        '
        'tpEmails
        '
        Me.tpEmails.Location = New System.Drawing.Point(4, 61)
        Me.tpEmails.Name = "tpEmails"
        Me.tpEmails.Size = New System.Drawing.Size(765, 432)
        Me.tpEmails.TabIndex = 26
        Me.tpEmails.Text = "Emails"
        Me.tpEmails.UseVisualStyleBackColor = True
        '
        'tpCertifications
        '
        Me.tpCertifications.Location = New System.Drawing.Point(4, 80)
        Me.tpCertifications.Name = "tpCertifications"
        Me.tpCertifications.Size = New System.Drawing.Size(765, 413)
        Me.tpCertifications.TabIndex = 27
        Me.tpCertifications.Text = "Certifications"
        Me.tpCertifications.UseVisualStyleBackColor = True
        '
        'tpProfileBenefits
        '
        Me.tpProfileBenefits.Location = New System.Drawing.Point(4, 80)
        Me.tpProfileBenefits.Name = "tpProfileBenefits"
        Me.tpProfileBenefits.Size = New System.Drawing.Size(765, 413)
        Me.tpProfileBenefits.TabIndex = 28
        Me.tpProfileBenefits.Text = "Profile Benefits"
        Me.tpProfileBenefits.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkProfileView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.savedLabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNew)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdFirst)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkProfileID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdPrevious)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ddProfileNavigator)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNext)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLast)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSave)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblProfileName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDelete)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtProfileID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLookUp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSQLText)
        Me.SplitContainer1.Panel1.Controls.Add(Me.membershipLevelIndicator)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkAddMember)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkDropMember)
        Me.SplitContainer1.Panel1MinSize = 51
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(773, 558)
        Me.SplitContainer1.SplitterDistance = 60
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 34
        '
        'savedLabel
        '
        Me.savedLabel.AutoSize = True
        Me.savedLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.savedLabel.Location = New System.Drawing.Point(27, 29)
        Me.savedLabel.Name = "savedLabel"
        Me.savedLabel.Size = New System.Drawing.Size(117, 14)
        Me.savedLabel.TabIndex = 33
        Me.savedLabel.Text = "Profile(s) Saved"
        Me.savedLabel.Visible = False
        '
        'membershipLevelIndicator
        '
        Me.membershipLevelIndicator.Location = New System.Drawing.Point(1, 32)
        Me.membershipLevelIndicator.Margin = New System.Windows.Forms.Padding(0)
        Me.membershipLevelIndicator.Member = False
        Me.membershipLevelIndicator.Name = "membershipLevelIndicator"
        Me.membershipLevelIndicator.OrgInd = False
        Me.membershipLevelIndicator.SelectedIconColor = Global.Belbenix.ucOrgIndMemberIndicator.IconColor.Red
        Me.membershipLevelIndicator.Size = New System.Drawing.Size(369, 27)
        Me.membershipLevelIndicator.TabIndex = 34
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(781, 24)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripMenuItem1.Text = "New"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(52, 20)
        Me.ToolStripMenuItem2.Text = "Save"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(65, 20)
        Me.ToolStripMenuItem3.Text = "Delete"
        '
        'tpVoterVoice
        '
        Me.tpVoterVoice.Location = New System.Drawing.Point(4, 61)
        Me.tpVoterVoice.Name = "tpVoterVoice"
        Me.tpVoterVoice.Size = New System.Drawing.Size(765, 432)
        Me.tpVoterVoice.TabIndex = 30
        Me.tpVoterVoice.Text = "Voter Voice"
        Me.tpVoterVoice.UseVisualStyleBackColor = True
        '
        'frmProfilesMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 558)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProfilesMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profile Browser"
        CType(Me.DsProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRelationTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMember1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAffPro1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAffiliations1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileNotes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileStatus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileCommittees1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileUserCodes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.scProfileTypeInfo.Panel2.ResumeLayout(False)
        Me.scProfileTypeInfo.Panel2.PerformLayout()
        CType(Me.scProfileTypeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scProfileTypeInfo.ResumeLayout(False)
        Me.gbPhoneInfo.ResumeLayout(False)
        Me.gbPhoneInfo.PerformLayout()
        Me.grpMainContact.ResumeLayout(False)
        Me.tpDetails.ResumeLayout(False)
        Me.tpDetails.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpProfileType.ResumeLayout(False)
        Me.grpProfileType.PerformLayout()
        Me.tpAffiliationCodes.ResumeLayout(False)
        Me.tblAffCodeMain.ResumeLayout(False)
        Me.tblAffCodeMain.PerformLayout()
        Me.tblAffCodeAddRemove.ResumeLayout(False)
        Me.tpCommittees.ResumeLayout(False)
        CType(Me.dgCommittees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpNotes.ResumeLayout(False)
        Me.tpNotes.PerformLayout()
        Me.pnlNotesTop.ResumeLayout(False)
        Me.tpMember.ResumeLayout(False)
        Me.tpMember.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
