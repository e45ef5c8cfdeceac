Partial Class frmWebInputTagDialogPicker
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.rdoTextBox = New System.Windows.Forms.RadioButton()
        Me.rdoDropDownList = New System.Windows.Forms.RadioButton()
        Me.rdoRadioButtonList = New System.Windows.Forms.RadioButton()
        Me.rdoCheckBox = New System.Windows.Forms.RadioButton()
        Me.rdoSubmitButton = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDefaultText = New System.Windows.Forms.TextBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkRequired = New System.Windows.Forms.CheckBox()
        Me.chkMultiLine = New System.Windows.Forms.CheckBox()
        Me.chkEncrypt = New System.Windows.Forms.CheckBox()
        Me.chkDateValidation = New System.Windows.Forms.CheckBox()
        Me.chkNumberValidation = New System.Windows.Forms.CheckBox()
        Me.cmdItemsAdd = New System.Windows.Forms.Button()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdItemsClear = New System.Windows.Forms.Button()
        Me.txtDDRDOItemDescr = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpTextBox = New System.Windows.Forms.GroupBox()
        Me.chkCreditCarShowPhoneNumber = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowZipExt = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowZip = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowState = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowCity = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowAddress2 = New System.Windows.Forms.CheckBox()
        Me.chkCreditCarShowAddress1 = New System.Windows.Forms.CheckBox()
        Me.chkCreditCard = New System.Windows.Forms.CheckBox()
        Me.chkTXTClearValueOnSubmit = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpDropDownList = New System.Windows.Forms.GroupBox()
        Me.ddDDRDOSubCategoryProfileIndicator = New System.Windows.Forms.ComboBox()
        Me.ddDDRDOCategoryProfileIndicator = New System.Windows.Forms.ComboBox()
        Me.ddDDRDOAffCodeProfileIndicator = New System.Windows.Forms.ComboBox()
        Me.chkDDRDOCreditCardTypes = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddDDRDOPaymentType = New System.Windows.Forms.ComboBox()
        Me.dgItems = New Xceed.Grid.GridControl()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItemNumber1 = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItemPrice1 = New Xceed.Grid.DataBoundColumn()
        Me.colAffCode1 = New Xceed.Grid.DataBoundColumn()
        Me.colCategoryID1 = New Xceed.Grid.DataBoundColumn()
        Me.colSubCategoryID1 = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2RevenueItemNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2RevenueItemPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AffCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CategoryID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SubCategoryID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PaymentTypeID = New Xceed.Grid.DataCell()
        Me.dsItems = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2RevenueItemNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2RevenueItemPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AffCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CategoryID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SubCategoryID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ddDDRDOSubCategory = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ddDDRDOCategory = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ddDDRDOAffCode = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDefaultItem = New System.Windows.Forms.TextBox()
        Me.chkStateDropDown = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDDRDOItemPrice = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddDDRDORevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grpCheckbox = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ddCHKPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCHKPrice = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ddCHKRevenueItem = New System.Windows.Forms.ComboBox()
        Me.chkCHKClearValueOnSubmit = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpSubmitButton = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtLoginMessage = New System.Windows.Forms.TextBox()
        Me.chkRequireLogin = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkProfile1IsOrg = New System.Windows.Forms.CheckBox()
        Me.chkProfile2IsOrg = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ddRelationType = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ddProfileIndicatorMember = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ddProfileIndicatorBilling = New System.Windows.Forms.ComboBox()
        Me.chkCreatePayment = New System.Windows.Forms.CheckBox()
        Me.chkCreateProfile2 = New System.Windows.Forms.CheckBox()
        Me.chkCreateInvoice = New System.Windows.Forms.CheckBox()
        Me.chkCreateProfile1 = New System.Windows.Forms.CheckBox()
        Me.chkDisableSubmitButton = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtConfirmationMessage = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmailTo = New System.Windows.Forms.TextBox()
        Me.txtNavigateTo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtThankYouMessage = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lnkGetTag = New System.Windows.Forms.LinkLabel()
        Me.txtTag = New System.Windows.Forms.TextBox()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItemNumber = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItemPrice = New Xceed.Grid.DataBoundColumn()
        Me.colAffCode = New Xceed.Grid.DataBoundColumn()
        Me.colCategoryID = New Xceed.Grid.DataBoundColumn()
        Me.colSubCategoryID = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItemNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItemPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AffCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CategoryID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SubCategoryID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItemNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItemPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AffCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CategoryID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SubCategoryID = New Xceed.Grid.ColumnManagerCell()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grpGeneral = New System.Windows.Forms.GroupBox()
        Me.ddProfileIndicator = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddProfileFieldName = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpTextBox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpDropDownList.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.grpCheckbox.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpSubmitButton.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdoTextBox
        '
        Me.rdoTextBox.AutoSize = True
        Me.rdoTextBox.Checked = True
        Me.rdoTextBox.Enabled = False
        Me.rdoTextBox.Location = New System.Drawing.Point(184, 7)
        Me.rdoTextBox.Name = "rdoTextBox"
        Me.rdoTextBox.Size = New System.Drawing.Size(79, 18)
        Me.rdoTextBox.TabIndex = 0
        Me.rdoTextBox.TabStop = True
        Me.rdoTextBox.Text = "Text Box"
        Me.rdoTextBox.UseVisualStyleBackColor = True
        '
        'rdoDropDownList
        '
        Me.rdoDropDownList.AutoSize = True
        Me.rdoDropDownList.Enabled = False
        Me.rdoDropDownList.Location = New System.Drawing.Point(269, 7)
        Me.rdoDropDownList.Name = "rdoDropDownList"
        Me.rdoDropDownList.Size = New System.Drawing.Size(121, 18)
        Me.rdoDropDownList.TabIndex = 1
        Me.rdoDropDownList.Text = "Drop Down List"
        Me.rdoDropDownList.UseVisualStyleBackColor = True
        '
        'rdoRadioButtonList
        '
        Me.rdoRadioButtonList.AutoSize = True
        Me.rdoRadioButtonList.Enabled = False
        Me.rdoRadioButtonList.Location = New System.Drawing.Point(396, 7)
        Me.rdoRadioButtonList.Name = "rdoRadioButtonList"
        Me.rdoRadioButtonList.Size = New System.Drawing.Size(132, 18)
        Me.rdoRadioButtonList.TabIndex = 2
        Me.rdoRadioButtonList.Text = "Radio Button List"
        Me.rdoRadioButtonList.UseVisualStyleBackColor = True
        '
        'rdoCheckBox
        '
        Me.rdoCheckBox.AutoSize = True
        Me.rdoCheckBox.Enabled = False
        Me.rdoCheckBox.Location = New System.Drawing.Point(534, 7)
        Me.rdoCheckBox.Name = "rdoCheckBox"
        Me.rdoCheckBox.Size = New System.Drawing.Size(90, 18)
        Me.rdoCheckBox.TabIndex = 3
        Me.rdoCheckBox.Text = "Check Box"
        Me.rdoCheckBox.UseVisualStyleBackColor = True
        '
        'rdoSubmitButton
        '
        Me.rdoSubmitButton.AutoSize = True
        Me.rdoSubmitButton.Enabled = False
        Me.rdoSubmitButton.Location = New System.Drawing.Point(630, 7)
        Me.rdoSubmitButton.Name = "rdoSubmitButton"
        Me.rdoSubmitButton.Size = New System.Drawing.Size(114, 18)
        Me.rdoSubmitButton.TabIndex = 4
        Me.rdoSubmitButton.Text = "Submit Button"
        Me.rdoSubmitButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Web Input Web Controls:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Default Text (optional):"
        '
        'txtDefaultText
        '
        Me.txtDefaultText.Location = New System.Drawing.Point(165, 21)
        Me.txtDefaultText.Name = "txtDefaultText"
        Me.txtDefaultText.Size = New System.Drawing.Size(417, 22)
        Me.txtDefaultText.TabIndex = 0
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(237, 71)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(47, 22)
        Me.txtHeight.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Height (optional):"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(237, 98)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(47, 22)
        Me.txtWidth.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Width (optional):"
        '
        'txtQuestion
        '
        Me.txtQuestion.Location = New System.Drawing.Point(237, 15)
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(358, 22)
        Me.txtQuestion.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 14)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Field Name (required):"
        '
        'chkRequired
        '
        Me.chkRequired.AutoSize = True
        Me.chkRequired.Location = New System.Drawing.Point(8, 73)
        Me.chkRequired.Name = "chkRequired"
        Me.chkRequired.Size = New System.Drawing.Size(147, 18)
        Me.chkRequired.TabIndex = 1
        Me.chkRequired.Text = "Required (optional)"
        Me.chkRequired.UseVisualStyleBackColor = True
        '
        'chkMultiLine
        '
        Me.chkMultiLine.AutoSize = True
        Me.chkMultiLine.Location = New System.Drawing.Point(8, 97)
        Me.chkMultiLine.Name = "chkMultiLine"
        Me.chkMultiLine.Size = New System.Drawing.Size(142, 18)
        Me.chkMultiLine.TabIndex = 2
        Me.chkMultiLine.Text = "Multiline (optional)"
        Me.chkMultiLine.UseVisualStyleBackColor = True
        '
        'chkEncrypt
        '
        Me.chkEncrypt.AutoSize = True
        Me.chkEncrypt.Location = New System.Drawing.Point(8, 121)
        Me.chkEncrypt.Name = "chkEncrypt"
        Me.chkEncrypt.Size = New System.Drawing.Size(138, 18)
        Me.chkEncrypt.TabIndex = 3
        Me.chkEncrypt.Text = "Encrypt (optional)"
        Me.chkEncrypt.UseVisualStyleBackColor = True
        '
        'chkDateValidation
        '
        Me.chkDateValidation.AutoSize = True
        Me.chkDateValidation.Location = New System.Drawing.Point(8, 169)
        Me.chkDateValidation.Name = "chkDateValidation"
        Me.chkDateValidation.Size = New System.Drawing.Size(187, 18)
        Me.chkDateValidation.TabIndex = 5
        Me.chkDateValidation.Text = "Date Validation (optional)"
        Me.chkDateValidation.UseVisualStyleBackColor = True
        '
        'chkNumberValidation
        '
        Me.chkNumberValidation.AutoSize = True
        Me.chkNumberValidation.Location = New System.Drawing.Point(8, 145)
        Me.chkNumberValidation.Name = "chkNumberValidation"
        Me.chkNumberValidation.Size = New System.Drawing.Size(206, 18)
        Me.chkNumberValidation.TabIndex = 4
        Me.chkNumberValidation.Text = "Number Validation (optional)"
        Me.chkNumberValidation.UseVisualStyleBackColor = True
        '
        'cmdItemsAdd
        '
        Me.cmdItemsAdd.Location = New System.Drawing.Point(8, 259)
        Me.cmdItemsAdd.Name = "cmdItemsAdd"
        Me.cmdItemsAdd.Size = New System.Drawing.Size(57, 23)
        Me.cmdItemsAdd.TabIndex = 5
        Me.cmdItemsAdd.Text = "Add"
        Me.cmdItemsAdd.UseVisualStyleBackColor = True
        '
        'cmdAccept
        '
        Me.cmdAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAccept.Location = New System.Drawing.Point(12, 657)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 22
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 657)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 23
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdItemsClear
        '
        Me.cmdItemsClear.Location = New System.Drawing.Point(65, 259)
        Me.cmdItemsClear.Name = "cmdItemsClear"
        Me.cmdItemsClear.Size = New System.Drawing.Size(57, 23)
        Me.cmdItemsClear.TabIndex = 6
        Me.cmdItemsClear.Text = "Clear"
        Me.cmdItemsClear.UseVisualStyleBackColor = True
        '
        'txtDDRDOItemDescr
        '
        Me.txtDDRDOItemDescr.Location = New System.Drawing.Point(187, 21)
        Me.txtDDRDOItemDescr.Name = "txtDDRDOItemDescr"
        Me.txtDDRDOItemDescr.Size = New System.Drawing.Size(345, 22)
        Me.txtDDRDOItemDescr.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 228)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(748, 423)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpTextBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(740, 396)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Text Box"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpTextBox
        '
        Me.grpTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowPhoneNumber)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowZipExt)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowZip)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowState)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowCity)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowAddress2)
        Me.grpTextBox.Controls.Add(Me.chkCreditCarShowAddress1)
        Me.grpTextBox.Controls.Add(Me.chkCreditCard)
        Me.grpTextBox.Controls.Add(Me.chkTXTClearValueOnSubmit)
        Me.grpTextBox.Controls.Add(Me.Label2)
        Me.grpTextBox.Controls.Add(Me.txtDefaultText)
        Me.grpTextBox.Controls.Add(Me.chkEncrypt)
        Me.grpTextBox.Controls.Add(Me.chkDateValidation)
        Me.grpTextBox.Controls.Add(Me.chkRequired)
        Me.grpTextBox.Controls.Add(Me.chkMultiLine)
        Me.grpTextBox.Controls.Add(Me.chkNumberValidation)
        Me.grpTextBox.Location = New System.Drawing.Point(9, 6)
        Me.grpTextBox.Name = "grpTextBox"
        Me.grpTextBox.Size = New System.Drawing.Size(719, 394)
        Me.grpTextBox.TabIndex = 0
        Me.grpTextBox.TabStop = False
        Me.grpTextBox.Text = "Text Box Properties:"
        '
        'chkCreditCarShowPhoneNumber
        '
        Me.chkCreditCarShowPhoneNumber.AutoSize = True
        Me.chkCreditCarShowPhoneNumber.Enabled = False
        Me.chkCreditCarShowPhoneNumber.Location = New System.Drawing.Point(34, 361)
        Me.chkCreditCarShowPhoneNumber.Name = "chkCreditCarShowPhoneNumber"
        Me.chkCreditCarShowPhoneNumber.Size = New System.Drawing.Size(334, 18)
        Me.chkCreditCarShowPhoneNumber.TabIndex = 14
        Me.chkCreditCarShowPhoneNumber.Text = "Show Credit Card Phone Number Field (Optional)"
        Me.chkCreditCarShowPhoneNumber.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowZipExt
        '
        Me.chkCreditCarShowZipExt.AutoSize = True
        Me.chkCreditCarShowZipExt.Enabled = False
        Me.chkCreditCarShowZipExt.Location = New System.Drawing.Point(34, 337)
        Me.chkCreditCarShowZipExt.Name = "chkCreditCarShowZipExt"
        Me.chkCreditCarShowZipExt.Size = New System.Drawing.Size(284, 18)
        Me.chkCreditCarShowZipExt.TabIndex = 13
        Me.chkCreditCarShowZipExt.Text = "Show Credit Card Zip Ext Field (Optional)"
        Me.chkCreditCarShowZipExt.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowZip
        '
        Me.chkCreditCarShowZip.AutoSize = True
        Me.chkCreditCarShowZip.Enabled = False
        Me.chkCreditCarShowZip.Location = New System.Drawing.Point(34, 313)
        Me.chkCreditCarShowZip.Name = "chkCreditCarShowZip"
        Me.chkCreditCarShowZip.Size = New System.Drawing.Size(260, 18)
        Me.chkCreditCarShowZip.TabIndex = 12
        Me.chkCreditCarShowZip.Text = "Show Credit Card Zip Field (Optional)"
        Me.chkCreditCarShowZip.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowState
        '
        Me.chkCreditCarShowState.AutoSize = True
        Me.chkCreditCarShowState.Enabled = False
        Me.chkCreditCarShowState.Location = New System.Drawing.Point(34, 289)
        Me.chkCreditCarShowState.Name = "chkCreditCarShowState"
        Me.chkCreditCarShowState.Size = New System.Drawing.Size(275, 18)
        Me.chkCreditCarShowState.TabIndex = 11
        Me.chkCreditCarShowState.Text = "Show Credit Card State Field (Optional)"
        Me.chkCreditCarShowState.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowCity
        '
        Me.chkCreditCarShowCity.AutoSize = True
        Me.chkCreditCarShowCity.Enabled = False
        Me.chkCreditCarShowCity.Location = New System.Drawing.Point(34, 265)
        Me.chkCreditCarShowCity.Name = "chkCreditCarShowCity"
        Me.chkCreditCarShowCity.Size = New System.Drawing.Size(265, 18)
        Me.chkCreditCarShowCity.TabIndex = 10
        Me.chkCreditCarShowCity.Text = "Show Credit Card City Field (Optional)"
        Me.chkCreditCarShowCity.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowAddress2
        '
        Me.chkCreditCarShowAddress2.AutoSize = True
        Me.chkCreditCarShowAddress2.Enabled = False
        Me.chkCreditCarShowAddress2.Location = New System.Drawing.Point(34, 241)
        Me.chkCreditCarShowAddress2.Name = "chkCreditCarShowAddress2"
        Me.chkCreditCarShowAddress2.Size = New System.Drawing.Size(300, 18)
        Me.chkCreditCarShowAddress2.TabIndex = 9
        Me.chkCreditCarShowAddress2.Text = "Show Credit Card Address2 Field (Optional)"
        Me.chkCreditCarShowAddress2.UseVisualStyleBackColor = True
        '
        'chkCreditCarShowAddress1
        '
        Me.chkCreditCarShowAddress1.AutoSize = True
        Me.chkCreditCarShowAddress1.Enabled = False
        Me.chkCreditCarShowAddress1.Location = New System.Drawing.Point(34, 217)
        Me.chkCreditCarShowAddress1.Name = "chkCreditCarShowAddress1"
        Me.chkCreditCarShowAddress1.Size = New System.Drawing.Size(300, 18)
        Me.chkCreditCarShowAddress1.TabIndex = 8
        Me.chkCreditCarShowAddress1.Text = "Show Credit Card Address1 Field (Optional)"
        Me.chkCreditCarShowAddress1.UseVisualStyleBackColor = True
        '
        'chkCreditCard
        '
        Me.chkCreditCard.AutoSize = True
        Me.chkCreditCard.Location = New System.Drawing.Point(8, 193)
        Me.chkCreditCard.Name = "chkCreditCard"
        Me.chkCreditCard.Size = New System.Drawing.Size(306, 18)
        Me.chkCreditCard.TabIndex = 7
        Me.chkCreditCard.Text = "This is a Credit Card Number Field (Optional)"
        Me.chkCreditCard.UseVisualStyleBackColor = True
        '
        'chkTXTClearValueOnSubmit
        '
        Me.chkTXTClearValueOnSubmit.AutoSize = True
        Me.chkTXTClearValueOnSubmit.Checked = True
        Me.chkTXTClearValueOnSubmit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTXTClearValueOnSubmit.Location = New System.Drawing.Point(9, 49)
        Me.chkTXTClearValueOnSubmit.Name = "chkTXTClearValueOnSubmit"
        Me.chkTXTClearValueOnSubmit.Size = New System.Drawing.Size(230, 18)
        Me.chkTXTClearValueOnSubmit.TabIndex = 6
        Me.chkTXTClearValueOnSubmit.Text = "Clear Value on Submit (optional)"
        Me.chkTXTClearValueOnSubmit.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpDropDownList)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(740, 396)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Drop Down List/Radio Button List"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpDropDownList
        '
        Me.grpDropDownList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOSubCategoryProfileIndicator)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOCategoryProfileIndicator)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOAffCodeProfileIndicator)
        Me.grpDropDownList.Controls.Add(Me.chkDDRDOCreditCardTypes)
        Me.grpDropDownList.Controls.Add(Me.Label11)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOPaymentType)
        Me.grpDropDownList.Controls.Add(Me.dgItems)
        Me.grpDropDownList.Controls.Add(Me.Label22)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOSubCategory)
        Me.grpDropDownList.Controls.Add(Me.Label21)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOCategory)
        Me.grpDropDownList.Controls.Add(Me.Label20)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDOAffCode)
        Me.grpDropDownList.Controls.Add(Me.Label19)
        Me.grpDropDownList.Controls.Add(Me.txtDefaultItem)
        Me.grpDropDownList.Controls.Add(Me.chkStateDropDown)
        Me.grpDropDownList.Controls.Add(Me.Label16)
        Me.grpDropDownList.Controls.Add(Me.txtDDRDOItemPrice)
        Me.grpDropDownList.Controls.Add(Me.Label15)
        Me.grpDropDownList.Controls.Add(Me.ddDDRDORevenueItem)
        Me.grpDropDownList.Controls.Add(Me.Label6)
        Me.grpDropDownList.Controls.Add(Me.cmdItemsAdd)
        Me.grpDropDownList.Controls.Add(Me.txtDDRDOItemDescr)
        Me.grpDropDownList.Controls.Add(Me.cmdItemsClear)
        Me.grpDropDownList.Location = New System.Drawing.Point(9, 6)
        Me.grpDropDownList.Name = "grpDropDownList"
        Me.grpDropDownList.Size = New System.Drawing.Size(722, 384)
        Me.grpDropDownList.TabIndex = 27
        Me.grpDropDownList.TabStop = False
        Me.grpDropDownList.Text = "Drop Down List/Radio Button List Properties:"
        '
        'ddDDRDOSubCategoryProfileIndicator
        '
        Me.ddDDRDOSubCategoryProfileIndicator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOSubCategoryProfileIndicator.FormattingEnabled = True
        Me.ddDDRDOSubCategoryProfileIndicator.Items.AddRange(New Object() {"Apply to Profile 1", "Apply to Profile 2"})
        Me.ddDDRDOSubCategoryProfileIndicator.Location = New System.Drawing.Point(538, 189)
        Me.ddDDRDOSubCategoryProfileIndicator.Name = "ddDDRDOSubCategoryProfileIndicator"
        Me.ddDDRDOSubCategoryProfileIndicator.Size = New System.Drawing.Size(171, 22)
        Me.ddDDRDOSubCategoryProfileIndicator.TabIndex = 48
        '
        'ddDDRDOCategoryProfileIndicator
        '
        Me.ddDDRDOCategoryProfileIndicator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOCategoryProfileIndicator.FormattingEnabled = True
        Me.ddDDRDOCategoryProfileIndicator.Items.AddRange(New Object() {"Apply to Profile 1", "Apply to Profile 2"})
        Me.ddDDRDOCategoryProfileIndicator.Location = New System.Drawing.Point(538, 161)
        Me.ddDDRDOCategoryProfileIndicator.Name = "ddDDRDOCategoryProfileIndicator"
        Me.ddDDRDOCategoryProfileIndicator.Size = New System.Drawing.Size(171, 22)
        Me.ddDDRDOCategoryProfileIndicator.TabIndex = 47
        '
        'ddDDRDOAffCodeProfileIndicator
        '
        Me.ddDDRDOAffCodeProfileIndicator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOAffCodeProfileIndicator.FormattingEnabled = True
        Me.ddDDRDOAffCodeProfileIndicator.Items.AddRange(New Object() {"Apply to Profile 1", "Apply to Profile 2"})
        Me.ddDDRDOAffCodeProfileIndicator.Location = New System.Drawing.Point(538, 133)
        Me.ddDDRDOAffCodeProfileIndicator.Name = "ddDDRDOAffCodeProfileIndicator"
        Me.ddDDRDOAffCodeProfileIndicator.Size = New System.Drawing.Size(171, 22)
        Me.ddDDRDOAffCodeProfileIndicator.TabIndex = 46
        '
        'chkDDRDOCreditCardTypes
        '
        Me.chkDDRDOCreditCardTypes.AutoSize = True
        Me.chkDDRDOCreditCardTypes.Location = New System.Drawing.Point(374, 242)
        Me.chkDDRDOCreditCardTypes.Name = "chkDDRDOCreditCardTypes"
        Me.chkDDRDOCreditCardTypes.Size = New System.Drawing.Size(158, 18)
        Me.chkDDRDOCreditCardTypes.TabIndex = 45
        Me.chkDDRDOCreditCardTypes.Text = "Credit Card Type List"
        Me.chkDDRDOCreditCardTypes.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(166, 14)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Payment Type (optional):"
        '
        'ddDDRDOPaymentType
        '
        Me.ddDDRDOPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOPaymentType.FormattingEnabled = True
        Me.ddDDRDOPaymentType.Location = New System.Drawing.Point(187, 105)
        Me.ddDDRDOPaymentType.Name = "ddDDRDOPaymentType"
        Me.ddDDRDOPaymentType.Size = New System.Drawing.Size(345, 22)
        Me.ddDDRDOPaymentType.TabIndex = 43
        '
        'dgItems
        '
        Me.dgItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItems.Columns.Add(Me.colDescr1)
        Me.dgItems.Columns.Add(Me.colRevenueItemNumber1)
        Me.dgItems.Columns.Add(Me.colRevenueItemPrice1)
        Me.dgItems.Columns.Add(Me.colAffCode1)
        Me.dgItems.Columns.Add(Me.colCategoryID1)
        Me.dgItems.Columns.Add(Me.colSubCategoryID1)
        Me.dgItems.Columns.Add(Me.colPaymentTypeID)
        Me.dgItems.DataMember = "Table1"
        Me.dgItems.DataRowTemplate = Me.dataRowTemplate2
        Me.dgItems.DataSource = Me.dsItems
        Me.dgItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgItems.Location = New System.Drawing.Point(8, 288)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.Size = New System.Drawing.Size(706, 90)
        Me.dgItems.TabIndex = 42
        '
        'colDescr1
        '
        Me.colDescr1.Title = "Description"
        Me.colDescr1.VisibleIndex = 0
        Me.colDescr1.Width = 298
        Me.colDescr1.Initialize("Descr")
        '
        'colRevenueItemNumber1
        '
        Me.colRevenueItemNumber1.Title = "Revenue Item Number"
        Me.colRevenueItemNumber1.VisibleIndex = 1
        Me.colRevenueItemNumber1.Width = 154
        Me.colRevenueItemNumber1.Initialize("RevenueItemNumber")
        '
        'colRevenueItemPrice1
        '
        Me.colRevenueItemPrice1.FormatSpecifier = "c"
        Me.colRevenueItemPrice1.Title = "Price"
        Me.colRevenueItemPrice1.VisibleIndex = 2
        Me.colRevenueItemPrice1.Width = 126
        Me.colRevenueItemPrice1.Initialize("RevenueItemPrice")
        '
        'colAffCode1
        '
        Me.colAffCode1.Title = "Aff Code"
        Me.colAffCode1.VisibleIndex = 3
        Me.colAffCode1.Width = 139
        Me.colAffCode1.Initialize("AffCode")
        '
        'colCategoryID1
        '
        Me.colCategoryID1.Title = "CategoryID"
        Me.colCategoryID1.VisibleIndex = 4
        Me.colCategoryID1.Initialize("CategoryID")
        '
        'colSubCategoryID1
        '
        Me.colSubCategoryID1.Title = "SubCategoryID"
        Me.colSubCategoryID1.VisibleIndex = 5
        Me.colSubCategoryID1.Width = 122
        Me.colSubCategoryID1.Initialize("SubCategoryID")
        '
        'colPaymentTypeID
        '
        Me.colPaymentTypeID.Title = "Payment Type ID"
        Me.colPaymentTypeID.VisibleIndex = 6
        Me.colPaymentTypeID.Width = 134
        Me.colPaymentTypeID.Initialize("PaymentTypeID")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Descr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RevenueItemNumber)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RevenueItemPrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AffCode)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CategoryID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SubCategoryID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentTypeID)
        '
        'celldataRowTemplate2Descr
        '
        Me.celldataRowTemplate2Descr.Initialize("Descr")
        '
        'celldataRowTemplate2RevenueItemNumber
        '
        Me.celldataRowTemplate2RevenueItemNumber.Initialize("RevenueItemNumber")
        '
        'celldataRowTemplate2RevenueItemPrice
        '
        Me.celldataRowTemplate2RevenueItemPrice.Initialize("RevenueItemPrice")
        '
        'celldataRowTemplate2AffCode
        '
        Me.celldataRowTemplate2AffCode.Initialize("AffCode")
        '
        'celldataRowTemplate2CategoryID
        '
        Me.celldataRowTemplate2CategoryID.Initialize("CategoryID")
        '
        'celldataRowTemplate2SubCategoryID
        '
        Me.celldataRowTemplate2SubCategoryID.Initialize("SubCategoryID")
        '
        'celldataRowTemplate2PaymentTypeID
        '
        Me.celldataRowTemplate2PaymentTypeID.Initialize("PaymentTypeID")
        '
        'dsItems
        '
        Me.dsItems.DataSetName = "NewDataSet"
        Me.dsItems.EnforceConstraints = False
        Me.dsItems.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Descr"
        Me.DataColumn1.DefaultValue = ""
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "RevenueItemNumber"
        Me.DataColumn2.DataType = GetType(Integer)
        Me.DataColumn2.DefaultValue = 0
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "RevenueItemPrice"
        Me.DataColumn3.DataType = GetType(Double)
        Me.DataColumn3.DefaultValue = 0
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "AffCode"
        Me.DataColumn4.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "CategoryID"
        Me.DataColumn5.DataType = GetType(Integer)
        Me.DataColumn5.DefaultValue = 0
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "SubCategoryID"
        Me.DataColumn6.DataType = GetType(Integer)
        Me.DataColumn6.DefaultValue = 0
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "PaymentTypeID"
        Me.DataColumn7.DataType = GetType(Integer)
        Me.DataColumn7.DefaultValue = 0
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RevenueItemNumber)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RevenueItemPrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AffCode)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CategoryID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SubCategoryID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentTypeID)
        '
        'cellColumnManagerRow2Descr
        '
        Me.cellColumnManagerRow2Descr.Initialize("Descr")
        '
        'cellColumnManagerRow2RevenueItemNumber
        '
        Me.cellColumnManagerRow2RevenueItemNumber.Initialize("RevenueItemNumber")
        '
        'cellColumnManagerRow2RevenueItemPrice
        '
        Me.cellColumnManagerRow2RevenueItemPrice.Initialize("RevenueItemPrice")
        '
        'cellColumnManagerRow2AffCode
        '
        Me.cellColumnManagerRow2AffCode.Initialize("AffCode")
        '
        'cellColumnManagerRow2CategoryID
        '
        Me.cellColumnManagerRow2CategoryID.Initialize("CategoryID")
        '
        'cellColumnManagerRow2SubCategoryID
        '
        Me.cellColumnManagerRow2SubCategoryID.Initialize("SubCategoryID")
        '
        'cellColumnManagerRow2PaymentTypeID
        '
        Me.cellColumnManagerRow2PaymentTypeID.Initialize("PaymentTypeID")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 192)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(163, 14)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Sub Category (optional):"
        '
        'ddDDRDOSubCategory
        '
        Me.ddDDRDOSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOSubCategory.FormattingEnabled = True
        Me.ddDDRDOSubCategory.Location = New System.Drawing.Point(186, 189)
        Me.ddDDRDOSubCategory.Name = "ddDDRDOSubCategory"
        Me.ddDDRDOSubCategory.Size = New System.Drawing.Size(346, 22)
        Me.ddDDRDOSubCategory.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 14)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Category (optional):"
        '
        'ddDDRDOCategory
        '
        Me.ddDDRDOCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOCategory.FormattingEnabled = True
        Me.ddDDRDOCategory.Location = New System.Drawing.Point(186, 161)
        Me.ddDDRDOCategory.Name = "ddDDRDOCategory"
        Me.ddDDRDOCategory.Size = New System.Drawing.Size(346, 22)
        Me.ddDDRDOCategory.TabIndex = 38
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(171, 14)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Affiliation Code (optional):"
        '
        'ddDDRDOAffCode
        '
        Me.ddDDRDOAffCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDOAffCode.FormattingEnabled = True
        Me.ddDDRDOAffCode.Location = New System.Drawing.Point(186, 133)
        Me.ddDDRDOAffCode.Name = "ddDDRDOAffCode"
        Me.ddDDRDOAffCode.Size = New System.Drawing.Size(346, 22)
        Me.ddDDRDOAffCode.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(155, 14)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Default Item (optional):"
        '
        'txtDefaultItem
        '
        Me.txtDefaultItem.AcceptsReturn = True
        Me.txtDefaultItem.Location = New System.Drawing.Point(187, 217)
        Me.txtDefaultItem.Name = "txtDefaultItem"
        Me.txtDefaultItem.Size = New System.Drawing.Size(346, 22)
        Me.txtDefaultItem.TabIndex = 3
        '
        'chkStateDropDown
        '
        Me.chkStateDropDown.AutoSize = True
        Me.chkStateDropDown.Location = New System.Drawing.Point(187, 242)
        Me.chkStateDropDown.Name = "chkStateDropDown"
        Me.chkStateDropDown.Size = New System.Drawing.Size(181, 18)
        Me.chkStateDropDown.TabIndex = 4
        Me.chkStateDropDown.Text = "US State Drop Down List"
        Me.chkStateDropDown.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 14)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Price (optional):"
        '
        'txtDDRDOItemPrice
        '
        Me.txtDDRDOItemPrice.AcceptsReturn = True
        Me.txtDDRDOItemPrice.Location = New System.Drawing.Point(187, 77)
        Me.txtDDRDOItemPrice.Name = "txtDDRDOItemPrice"
        Me.txtDDRDOItemPrice.Size = New System.Drawing.Size(80, 22)
        Me.txtDDRDOItemPrice.TabIndex = 2
        Me.txtDDRDOItemPrice.Text = "0.00"
        Me.txtDDRDOItemPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(165, 14)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Revenue Item (optional):"
        '
        'ddDDRDORevenueItem
        '
        Me.ddDDRDORevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDDRDORevenueItem.FormattingEnabled = True
        Me.ddDDRDORevenueItem.Location = New System.Drawing.Point(187, 49)
        Me.ddDDRDORevenueItem.Name = "ddDDRDORevenueItem"
        Me.ddDDRDORevenueItem.Size = New System.Drawing.Size(345, 22)
        Me.ddDDRDORevenueItem.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 14)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Item Description:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grpCheckbox)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(740, 396)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Check Box"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grpCheckbox
        '
        Me.grpCheckbox.Controls.Add(Me.Label23)
        Me.grpCheckbox.Controls.Add(Me.ddCHKPaymentType)
        Me.grpCheckbox.Controls.Add(Me.Label17)
        Me.grpCheckbox.Controls.Add(Me.txtCHKPrice)
        Me.grpCheckbox.Controls.Add(Me.Label18)
        Me.grpCheckbox.Controls.Add(Me.ddCHKRevenueItem)
        Me.grpCheckbox.Controls.Add(Me.chkCHKClearValueOnSubmit)
        Me.grpCheckbox.Location = New System.Drawing.Point(8, 8)
        Me.grpCheckbox.Name = "grpCheckbox"
        Me.grpCheckbox.Size = New System.Drawing.Size(729, 134)
        Me.grpCheckbox.TabIndex = 9
        Me.grpCheckbox.TabStop = False
        Me.grpCheckbox.Text = "Check Box Properties"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(166, 14)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Payment Type (optional):"
        '
        'ddCHKPaymentType
        '
        Me.ddCHKPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCHKPaymentType.FormattingEnabled = True
        Me.ddCHKPaymentType.Location = New System.Drawing.Point(177, 101)
        Me.ddCHKPaymentType.Name = "ddCHKPaymentType"
        Me.ddCHKPaymentType.Size = New System.Drawing.Size(406, 22)
        Me.ddCHKPaymentType.TabIndex = 45
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 14)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Price (optional):"
        '
        'txtCHKPrice
        '
        Me.txtCHKPrice.AcceptsReturn = True
        Me.txtCHKPrice.Location = New System.Drawing.Point(177, 73)
        Me.txtCHKPrice.Name = "txtCHKPrice"
        Me.txtCHKPrice.Size = New System.Drawing.Size(87, 22)
        Me.txtCHKPrice.TabIndex = 2
        Me.txtCHKPrice.Text = "0.00"
        Me.txtCHKPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(165, 14)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Revenue Item (optional):"
        '
        'ddCHKRevenueItem
        '
        Me.ddCHKRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCHKRevenueItem.FormattingEnabled = True
        Me.ddCHKRevenueItem.Location = New System.Drawing.Point(177, 45)
        Me.ddCHKRevenueItem.Name = "ddCHKRevenueItem"
        Me.ddCHKRevenueItem.Size = New System.Drawing.Size(406, 22)
        Me.ddCHKRevenueItem.TabIndex = 1
        '
        'chkCHKClearValueOnSubmit
        '
        Me.chkCHKClearValueOnSubmit.AutoSize = True
        Me.chkCHKClearValueOnSubmit.Location = New System.Drawing.Point(9, 21)
        Me.chkCHKClearValueOnSubmit.Name = "chkCHKClearValueOnSubmit"
        Me.chkCHKClearValueOnSubmit.Size = New System.Drawing.Size(230, 18)
        Me.chkCHKClearValueOnSubmit.TabIndex = 0
        Me.chkCHKClearValueOnSubmit.Text = "Clear Value on Submit (optional)"
        Me.chkCHKClearValueOnSubmit.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpSubmitButton)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(740, 396)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Submit Button"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpSubmitButton
        '
        Me.grpSubmitButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSubmitButton.Controls.Add(Me.Label28)
        Me.grpSubmitButton.Controls.Add(Me.txtLoginMessage)
        Me.grpSubmitButton.Controls.Add(Me.chkRequireLogin)
        Me.grpSubmitButton.Controls.Add(Me.Label27)
        Me.grpSubmitButton.Controls.Add(Me.chkProfile1IsOrg)
        Me.grpSubmitButton.Controls.Add(Me.chkProfile2IsOrg)
        Me.grpSubmitButton.Controls.Add(Me.Label26)
        Me.grpSubmitButton.Controls.Add(Me.ddRelationType)
        Me.grpSubmitButton.Controls.Add(Me.Label25)
        Me.grpSubmitButton.Controls.Add(Me.ddProfileIndicatorMember)
        Me.grpSubmitButton.Controls.Add(Me.Label24)
        Me.grpSubmitButton.Controls.Add(Me.ddProfileIndicatorBilling)
        Me.grpSubmitButton.Controls.Add(Me.chkCreatePayment)
        Me.grpSubmitButton.Controls.Add(Me.chkCreateProfile2)
        Me.grpSubmitButton.Controls.Add(Me.chkCreateInvoice)
        Me.grpSubmitButton.Controls.Add(Me.chkCreateProfile1)
        Me.grpSubmitButton.Controls.Add(Me.chkDisableSubmitButton)
        Me.grpSubmitButton.Controls.Add(Me.Label7)
        Me.grpSubmitButton.Controls.Add(Me.txtConfirmationMessage)
        Me.grpSubmitButton.Controls.Add(Me.Label8)
        Me.grpSubmitButton.Controls.Add(Me.txtEmailTo)
        Me.grpSubmitButton.Controls.Add(Me.txtNavigateTo)
        Me.grpSubmitButton.Controls.Add(Me.Label10)
        Me.grpSubmitButton.Controls.Add(Me.txtThankYouMessage)
        Me.grpSubmitButton.Controls.Add(Me.Label9)
        Me.grpSubmitButton.Location = New System.Drawing.Point(12, 8)
        Me.grpSubmitButton.Name = "grpSubmitButton"
        Me.grpSubmitButton.Size = New System.Drawing.Size(716, 385)
        Me.grpSubmitButton.TabIndex = 16
        Me.grpSubmitButton.TabStop = False
        Me.grpSubmitButton.Text = "Submit Button Properties:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(281, 266)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(106, 14)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Login Message:"
        '
        'txtLoginMessage
        '
        Me.txtLoginMessage.Location = New System.Drawing.Point(281, 286)
        Me.txtLoginMessage.Name = "txtLoginMessage"
        Me.txtLoginMessage.Size = New System.Drawing.Size(219, 22)
        Me.txtLoginMessage.TabIndex = 30
        '
        'chkRequireLogin
        '
        Me.chkRequireLogin.AutoSize = True
        Me.chkRequireLogin.Location = New System.Drawing.Point(282, 242)
        Me.chkRequireLogin.Name = "chkRequireLogin"
        Me.chkRequireLogin.Size = New System.Drawing.Size(112, 18)
        Me.chkRequireLogin.TabIndex = 29
        Me.chkRequireLogin.Text = "Require Login"
        Me.chkRequireLogin.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.Label27.Location = New System.Drawing.Point(8, 196)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(217, 12)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "Profile 1 is related to Profile 2 as a(n)"
        '
        'chkProfile1IsOrg
        '
        Me.chkProfile1IsOrg.AutoSize = True
        Me.chkProfile1IsOrg.Location = New System.Drawing.Point(517, 314)
        Me.chkProfile1IsOrg.Name = "chkProfile1IsOrg"
        Me.chkProfile1IsOrg.Size = New System.Drawing.Size(196, 18)
        Me.chkProfile1IsOrg.TabIndex = 12
        Me.chkProfile1IsOrg.Text = "Profile 1 is an Organization"
        Me.chkProfile1IsOrg.UseVisualStyleBackColor = True
        '
        'chkProfile2IsOrg
        '
        Me.chkProfile2IsOrg.AutoSize = True
        Me.chkProfile2IsOrg.Location = New System.Drawing.Point(517, 338)
        Me.chkProfile2IsOrg.Name = "chkProfile2IsOrg"
        Me.chkProfile2IsOrg.Size = New System.Drawing.Size(196, 18)
        Me.chkProfile2IsOrg.TabIndex = 13
        Me.chkProfile2IsOrg.Text = "Profile 2 is an Organization"
        Me.chkProfile2IsOrg.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 182)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(164, 14)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Relation Type (Optional):"
        '
        'ddRelationType
        '
        Me.ddRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelationType.FormattingEnabled = True
        Me.ddRelationType.Items.AddRange(New Object() {"None", "Profile 1", "Profile 2"})
        Me.ddRelationType.Location = New System.Drawing.Point(282, 179)
        Me.ddRelationType.Name = "ddRelationType"
        Me.ddRelationType.Size = New System.Drawing.Size(359, 22)
        Me.ddRelationType.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 155)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(232, 14)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Member Profile Indicator (Optional):"
        '
        'ddProfileIndicatorMember
        '
        Me.ddProfileIndicatorMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileIndicatorMember.FormattingEnabled = True
        Me.ddProfileIndicatorMember.Items.AddRange(New Object() {"None", "Profile 1", "Profile 2"})
        Me.ddProfileIndicatorMember.Location = New System.Drawing.Point(282, 152)
        Me.ddProfileIndicatorMember.Name = "ddProfileIndicatorMember"
        Me.ddProfileIndicatorMember.Size = New System.Drawing.Size(185, 22)
        Me.ddProfileIndicatorMember.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 127)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(218, 14)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Billing Profile Indicator (Optional):"
        '
        'ddProfileIndicatorBilling
        '
        Me.ddProfileIndicatorBilling.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileIndicatorBilling.FormattingEnabled = True
        Me.ddProfileIndicatorBilling.Items.AddRange(New Object() {"None", "Profile 1", "Profile 2"})
        Me.ddProfileIndicatorBilling.Location = New System.Drawing.Point(282, 124)
        Me.ddProfileIndicatorBilling.Name = "ddProfileIndicatorBilling"
        Me.ddProfileIndicatorBilling.Size = New System.Drawing.Size(185, 22)
        Me.ddProfileIndicatorBilling.TabIndex = 4
        '
        'chkCreatePayment
        '
        Me.chkCreatePayment.AutoSize = True
        Me.chkCreatePayment.Location = New System.Drawing.Point(517, 290)
        Me.chkCreatePayment.Name = "chkCreatePayment"
        Me.chkCreatePayment.Size = New System.Drawing.Size(128, 18)
        Me.chkCreatePayment.TabIndex = 11
        Me.chkCreatePayment.Text = "Create Payment"
        Me.chkCreatePayment.UseVisualStyleBackColor = True
        '
        'chkCreateProfile2
        '
        Me.chkCreateProfile2.AutoSize = True
        Me.chkCreateProfile2.Location = New System.Drawing.Point(517, 242)
        Me.chkCreateProfile2.Name = "chkCreateProfile2"
        Me.chkCreateProfile2.Size = New System.Drawing.Size(124, 18)
        Me.chkCreateProfile2.TabIndex = 9
        Me.chkCreateProfile2.Text = "Create Profile 2"
        Me.chkCreateProfile2.UseVisualStyleBackColor = True
        '
        'chkCreateInvoice
        '
        Me.chkCreateInvoice.AutoSize = True
        Me.chkCreateInvoice.Location = New System.Drawing.Point(517, 266)
        Me.chkCreateInvoice.Name = "chkCreateInvoice"
        Me.chkCreateInvoice.Size = New System.Drawing.Size(118, 18)
        Me.chkCreateInvoice.TabIndex = 10
        Me.chkCreateInvoice.Text = "Create Invoice"
        Me.chkCreateInvoice.UseVisualStyleBackColor = True
        '
        'chkCreateProfile1
        '
        Me.chkCreateProfile1.AutoSize = True
        Me.chkCreateProfile1.Location = New System.Drawing.Point(517, 218)
        Me.chkCreateProfile1.Name = "chkCreateProfile1"
        Me.chkCreateProfile1.Size = New System.Drawing.Size(124, 18)
        Me.chkCreateProfile1.TabIndex = 8
        Me.chkCreateProfile1.Text = "Create Profile 1"
        Me.chkCreateProfile1.UseVisualStyleBackColor = True
        '
        'chkDisableSubmitButton
        '
        Me.chkDisableSubmitButton.AutoSize = True
        Me.chkDisableSubmitButton.Checked = True
        Me.chkDisableSubmitButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisableSubmitButton.Location = New System.Drawing.Point(282, 218)
        Me.chkDisableSubmitButton.Name = "chkDisableSubmitButton"
        Me.chkDisableSubmitButton.Size = New System.Drawing.Size(199, 18)
        Me.chkDisableSubmitButton.TabIndex = 7
        Me.chkDisableSubmitButton.Text = "Disable Button After Submit"
        Me.chkDisableSubmitButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(263, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Navigate To URL After Submit (Optional):"
        '
        'txtConfirmationMessage
        '
        Me.txtConfirmationMessage.Location = New System.Drawing.Point(281, 15)
        Me.txtConfirmationMessage.Name = "txtConfirmationMessage"
        Me.txtConfirmationMessage.Size = New System.Drawing.Size(359, 22)
        Me.txtConfirmationMessage.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(219, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Confirmation Message (Optional):"
        '
        'txtEmailTo
        '
        Me.txtEmailTo.Location = New System.Drawing.Point(281, 99)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Size = New System.Drawing.Size(359, 22)
        Me.txtEmailTo.TabIndex = 3
        '
        'txtNavigateTo
        '
        Me.txtNavigateTo.Location = New System.Drawing.Point(281, 43)
        Me.txtNavigateTo.Name = "txtNavigateTo"
        Me.txtNavigateTo.Size = New System.Drawing.Size(359, 22)
        Me.txtNavigateTo.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(269, 14)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Send Submitted Data To Email (Optional):"
        '
        'txtThankYouMessage
        '
        Me.txtThankYouMessage.Location = New System.Drawing.Point(281, 71)
        Me.txtThankYouMessage.Name = "txtThankYouMessage"
        Me.txtThankYouMessage.Size = New System.Drawing.Size(359, 22)
        Me.txtThankYouMessage.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Thank You Message (Optional):"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lnkGetTag)
        Me.TabPage5.Controls.Add(Me.txtTag)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(740, 396)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Tag Preview"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lnkGetTag
        '
        Me.lnkGetTag.AutoSize = True
        Me.lnkGetTag.Location = New System.Drawing.Point(14, 13)
        Me.lnkGetTag.Name = "lnkGetTag"
        Me.lnkGetTag.Size = New System.Drawing.Size(56, 14)
        Me.lnkGetTag.TabIndex = 2
        Me.lnkGetTag.TabStop = True
        Me.lnkGetTag.Text = "Get Tag"
        '
        'txtTag
        '
        Me.txtTag.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTag.Location = New System.Drawing.Point(16, 30)
        Me.txtTag.Multiline = True
        Me.txtTag.Name = "txtTag"
        Me.txtTag.ReadOnly = True
        Me.txtTag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTag.Size = New System.Drawing.Size(712, 353)
        Me.txtTag.TabIndex = 1
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(237, 43)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(358, 22)
        Me.txtLabel.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 14)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Label (optional):"
        '
        'grpGeneral
        '
        Me.grpGeneral.Controls.Add(Me.ddProfileIndicator)
        Me.grpGeneral.Controls.Add(Me.Label14)
        Me.grpGeneral.Controls.Add(Me.Label13)
        Me.grpGeneral.Controls.Add(Me.ddProfileFieldName)
        Me.grpGeneral.Controls.Add(Me.Label5)
        Me.grpGeneral.Controls.Add(Me.Label12)
        Me.grpGeneral.Controls.Add(Me.Label3)
        Me.grpGeneral.Controls.Add(Me.txtLabel)
        Me.grpGeneral.Controls.Add(Me.txtHeight)
        Me.grpGeneral.Controls.Add(Me.Label4)
        Me.grpGeneral.Controls.Add(Me.txtWidth)
        Me.grpGeneral.Controls.Add(Me.txtQuestion)
        Me.grpGeneral.Location = New System.Drawing.Point(12, 31)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(732, 191)
        Me.grpGeneral.TabIndex = 32
        Me.grpGeneral.TabStop = False
        Me.grpGeneral.Text = "General Properties:"
        '
        'ddProfileIndicator
        '
        Me.ddProfileIndicator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileIndicator.Enabled = False
        Me.ddProfileIndicator.FormattingEnabled = True
        Me.ddProfileIndicator.Items.AddRange(New Object() {"Profile 1", "Profile 2", "Both Profile 1 and Profile 2"})
        Me.ddProfileIndicator.Location = New System.Drawing.Point(237, 157)
        Me.ddProfileIndicator.Name = "ddProfileIndicator"
        Me.ddProfileIndicator.Size = New System.Drawing.Size(358, 22)
        Me.ddProfileIndicator.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(176, 14)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Profile Indicator (optional):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 129)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(189, 14)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Profile Field Name (optional):"
        '
        'ddProfileFieldName
        '
        Me.ddProfileFieldName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileFieldName.FormattingEnabled = True
        Me.ddProfileFieldName.Location = New System.Drawing.Point(237, 126)
        Me.ddProfileFieldName.Name = "ddProfileFieldName"
        Me.ddProfileFieldName.Size = New System.Drawing.Size(358, 22)
        Me.ddProfileFieldName.TabIndex = 4
        '
        'frmWebInputTagDialogPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 692)
        Me.Controls.Add(Me.grpGeneral)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdoSubmitButton)
        Me.Controls.Add(Me.rdoCheckBox)
        Me.Controls.Add(Me.rdoRadioButtonList)
        Me.Controls.Add(Me.rdoDropDownList)
        Me.Controls.Add(Me.rdoTextBox)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebInputTagDialogPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Input Web Control Builder"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpTextBox.ResumeLayout(False)
        Me.grpTextBox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpDropDownList.ResumeLayout(False)
        Me.grpDropDownList.PerformLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.grpCheckbox.ResumeLayout(False)
        Me.grpCheckbox.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grpSubmitButton.ResumeLayout(False)
        Me.grpSubmitButton.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
