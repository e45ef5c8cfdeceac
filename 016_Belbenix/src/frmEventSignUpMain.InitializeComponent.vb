' Designer code for frmEventSignUpMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmEventSignUpMain

    ' The designer's constructor (lost with its code; no other piece has one): without it no control is created.
    Public Sub New()
        ' The base form is built before InitializeComponent runs. InitializeComponent ends by
        ' calling InitializeComponentDataBindings, so every binding is attached only after all of
        ' its controls and datasets exist.
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtExt = New System.Windows.Forms.TextBox()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.txtEventName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtHeadCount = New System.Windows.Forms.TextBox()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.daOrgPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsOrgPickList1 = New Belbenix.dsOrgPickList()
        Me.ddEventItem = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.daEventItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.DsEventItemPickList1 = New Belbenix.dsEventItemPickList()
        Me.chkPaid = New System.Windows.Forms.CheckBox()
        Me.chkAttended = New System.Windows.Forms.CheckBox()
        Me.ddEventName = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.lblEventID = New System.Windows.Forms.Label()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.DsEventSignUp1 = New Belbenix.dsEventSignUp()
        Me.daEventSignUp = New System.Data.SqlClient.SqlDataAdapter()
        Me.txtEventSignUpID = New System.Windows.Forms.TextBox()
        Me.rdoOrg = New System.Windows.Forms.RadioButton()
        Me.rdoInd = New System.Windows.Forms.RadioButton()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtOrgInd = New System.Windows.Forms.TextBox()
        Me.grpContact = New System.Windows.Forms.GroupBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoPayInvoice = New System.Windows.Forms.RadioButton()
        Me.rdoPayDoor = New System.Windows.Forms.RadioButton()
        Me.grpCreditCard = New System.Windows.Forms.GroupBox()
        Me.ddCCValidThroughMonth = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCCCreditCardNum = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCCAddress1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCCValidThroughYear = New System.Windows.Forms.TextBox()
        Me.ddTypeOfCard = New System.Windows.Forms.ComboBox()
        Me.txtCCZip = New System.Windows.Forms.TextBox()
        Me.txtCCPIN = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ddCCState = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCCCity = New System.Windows.Forms.TextBox()
        Me.txtCCNameOnCard = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtPaymentOption = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblHidePaymentOption = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblHideOrg = New System.Windows.Forms.Label()
        Me.chkComp = New System.Windows.Forms.CheckBox()
        Me.chkDoNotInvoice = New System.Windows.Forms.CheckBox()
        Me.rdoPayAdvance = New System.Windows.Forms.RadioButton()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.daPaymentType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCheckNum = New System.Windows.Forms.TextBox()
        Me.lnkViewInvoice = New System.Windows.Forms.LinkLabel()
        Me.lnkCreateInvoice = New System.Windows.Forms.LinkLabel()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dteSignUpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ddRelatedProfiles = New System.Windows.Forms.ComboBox()
        Me.DsRelatedProfilesPickList1 = New Belbenix.dsRelatedProfilesPickList()
        Me.bsEventSignUp = New System.Windows.Forms.BindingSource()
        Me.cmdProcessCreditCard = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daOrgPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.daEventItemPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daEventItemPickList.TableMappings.Add("Table", "EventPrice")
        Me.daEventSignUp.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.daPaymentType.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daPaymentType.TableMappings.Add("Table", "PaymentTypes")
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.lblProfileID.Name = "lblProfileID"
        pnlLayout.Controls.Add(Me.lblProfileID)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.txtZipExt.Name = "txtZipExt"
        pnlLayout.Controls.Add(Me.txtZipExt)
        Me.txtZip.Name = "txtZip"
        pnlLayout.Controls.Add(Me.txtZip)
        Me.ddState.Name = "ddState"
        pnlLayout.Controls.Add(Me.ddState)
        Me.txtCity.Name = "txtCity"
        pnlLayout.Controls.Add(Me.txtCity)
        Me.lblAddress1.Name = "lblAddress1"
        pnlLayout.Controls.Add(Me.lblAddress1)
        Me.lblAddress2.Name = "lblAddress2"
        pnlLayout.Controls.Add(Me.lblAddress2)
        Me.txtAddress2.Name = "txtAddress2"
        pnlLayout.Controls.Add(Me.txtAddress2)
        Me.txtAddress1.Name = "txtAddress1"
        pnlLayout.Controls.Add(Me.txtAddress1)
        Me.lblFName.Name = "lblFName"
        pnlLayout.Controls.Add(Me.lblFName)
        Me.lblZip.Name = "lblZip"
        pnlLayout.Controls.Add(Me.lblZip)
        Me.lblCity.Name = "lblCity"
        pnlLayout.Controls.Add(Me.lblCity)
        Me.lblZipExt.Name = "lblZipExt"
        pnlLayout.Controls.Add(Me.lblZipExt)
        Me.lblState.Name = "lblState"
        pnlLayout.Controls.Add(Me.lblState)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.lblLName.Name = "lblLName"
        pnlLayout.Controls.Add(Me.lblLName)
        Me.lblPrefix.Name = "lblPrefix"
        pnlLayout.Controls.Add(Me.lblPrefix)
        Me.txtPrefix.Name = "txtPrefix"
        pnlLayout.Controls.Add(Me.txtPrefix)
        Me.txtFName.Name = "txtFName"
        pnlLayout.Controls.Add(Me.txtFName)
        Me.txtSuffix.Name = "txtSuffix"
        pnlLayout.Controls.Add(Me.txtSuffix)
        Me.txtLName.Name = "txtLName"
        pnlLayout.Controls.Add(Me.txtLName)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.txtPhone.Name = "txtPhone"
        pnlLayout.Controls.Add(Me.txtPhone)
        Me.txtEmail.Name = "txtEmail"
        pnlLayout.Controls.Add(Me.txtEmail)
        Me.txtExt.Name = "txtExt"
        pnlLayout.Controls.Add(Me.txtExt)
        Me.txtComments.Name = "txtComments"
        pnlLayout.Controls.Add(Me.txtComments)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.txtEventID.Name = "txtEventID"
        pnlLayout.Controls.Add(Me.txtEventID)
        Me.txtEventName.Name = "txtEventName"
        pnlLayout.Controls.Add(Me.txtEventName)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.txtHeadCount.Name = "txtHeadCount"
        pnlLayout.Controls.Add(Me.txtHeadCount)
        Me.cmdNone.Name = "cmdNone"
        pnlLayout.Controls.Add(Me.cmdNone)
        Me.ddEventItem.Name = "ddEventItem"
        pnlLayout.Controls.Add(Me.ddEventItem)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.chkPaid.Name = "chkPaid"
        pnlLayout.Controls.Add(Me.chkPaid)
        Me.chkAttended.Name = "chkAttended"
        pnlLayout.Controls.Add(Me.chkAttended)
        Me.ddEventName.Name = "ddEventName"
        pnlLayout.Controls.Add(Me.ddEventName)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.lblEventID.Name = "lblEventID"
        pnlLayout.Controls.Add(Me.lblEventID)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.txtEventSignUpID.Name = "txtEventSignUpID"
        pnlLayout.Controls.Add(Me.txtEventSignUpID)
        Me.rdoOrg.Name = "rdoOrg"
        pnlLayout.Controls.Add(Me.rdoOrg)
        Me.rdoInd.Name = "rdoInd"
        pnlLayout.Controls.Add(Me.rdoInd)
        Me.txtOrgName.Name = "txtOrgName"
        pnlLayout.Controls.Add(Me.txtOrgName)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.txtOrgInd.Name = "txtOrgInd"
        pnlLayout.Controls.Add(Me.txtOrgInd)
        Me.grpContact.Name = "grpContact"
        pnlLayout.Controls.Add(Me.grpContact)
        Me.txtAmount.Name = "txtAmount"
        pnlLayout.Controls.Add(Me.txtAmount)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtQuantity.Name = "txtQuantity"
        pnlLayout.Controls.Add(Me.txtQuantity)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.rdoPayInvoice.Name = "rdoPayInvoice"
        pnlLayout.Controls.Add(Me.rdoPayInvoice)
        Me.rdoPayDoor.Name = "rdoPayDoor"
        pnlLayout.Controls.Add(Me.rdoPayDoor)
        Me.grpCreditCard.Name = "grpCreditCard"
        pnlLayout.Controls.Add(Me.grpCreditCard)
        Me.ddCCValidThroughMonth.Name = "ddCCValidThroughMonth"
        pnlLayout.Controls.Add(Me.ddCCValidThroughMonth)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.txtCCCreditCardNum.Name = "txtCCCreditCardNum"
        pnlLayout.Controls.Add(Me.txtCCCreditCardNum)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtCCAddress1.Name = "txtCCAddress1"
        pnlLayout.Controls.Add(Me.txtCCAddress1)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.txtCCValidThroughYear.Name = "txtCCValidThroughYear"
        pnlLayout.Controls.Add(Me.txtCCValidThroughYear)
        Me.ddTypeOfCard.Name = "ddTypeOfCard"
        pnlLayout.Controls.Add(Me.ddTypeOfCard)
        Me.txtCCZip.Name = "txtCCZip"
        pnlLayout.Controls.Add(Me.txtCCZip)
        Me.txtCCPIN.Name = "txtCCPIN"
        pnlLayout.Controls.Add(Me.txtCCPIN)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.ddCCState.Name = "ddCCState"
        pnlLayout.Controls.Add(Me.ddCCState)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.txtCCCity.Name = "txtCCCity"
        pnlLayout.Controls.Add(Me.txtCCCity)
        Me.txtCCNameOnCard.Name = "txtCCNameOnCard"
        pnlLayout.Controls.Add(Me.txtCCNameOnCard)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.txtPaymentOption.Name = "txtPaymentOption"
        pnlLayout.Controls.Add(Me.txtPaymentOption)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.lblHidePaymentOption.Name = "lblHidePaymentOption"
        pnlLayout.Controls.Add(Me.lblHidePaymentOption)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.lblHideOrg.Name = "lblHideOrg"
        pnlLayout.Controls.Add(Me.lblHideOrg)
        Me.chkComp.Name = "chkComp"
        pnlLayout.Controls.Add(Me.chkComp)
        Me.chkDoNotInvoice.Name = "chkDoNotInvoice"
        pnlLayout.Controls.Add(Me.chkDoNotInvoice)
        Me.rdoPayAdvance.Name = "rdoPayAdvance"
        pnlLayout.Controls.Add(Me.rdoPayAdvance)
        Me.ddPaymentType.Name = "ddPaymentType"
        pnlLayout.Controls.Add(Me.ddPaymentType)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.txtCheckNum.Name = "txtCheckNum"
        pnlLayout.Controls.Add(Me.txtCheckNum)
        Me.lnkViewInvoice.Name = "lnkViewInvoice"
        pnlLayout.Controls.Add(Me.lnkViewInvoice)
        Me.lnkCreateInvoice.Name = "lnkCreateInvoice"
        pnlLayout.Controls.Add(Me.lnkCreateInvoice)
        Me.txtRefno.Name = "txtRefno"
        pnlLayout.Controls.Add(Me.txtRefno)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.dteSignUpDate.Name = "dteSignUpDate"
        pnlLayout.Controls.Add(Me.dteSignUpDate)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.txtTitle.Name = "txtTitle"
        pnlLayout.Controls.Add(Me.txtTitle)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.ddRelatedProfiles.Name = "ddRelatedProfiles"
        pnlLayout.Controls.Add(Me.ddRelatedProfiles)
        Me.cmdProcessCreditCard.Name = "cmdProcessCreditCard"
        pnlLayout.Controls.Add(Me.cmdProcessCreditCard)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmEventSignUpMain"
        Me.InitializeComponentDataBindings()
    End Sub

    ''' <summary>
    ''' The edit fields' data bindings (lost with the designer code): bsEventSignUp, whose Position the form's code
    ''' moves and reads (and whose EndEdit its save calls), runs over DsEventSignUp1's EventSignUps table; each field
    ''' named after one of its columns is bound to it there. The pick lists are the ones the code fills (GetPaymentTypes,
    ''' GetEventItems); the event item list runs over DsEventItemPickList1 itself, as GetEventItemAmount reads the
    ''' selected item at BindingContext(DsEventItemPickList1, "EventPrice").Position. Unbound: txtProfileName and
    ''' ddRelatedProfiles (filled by hand), dteSignUpDate (SignUpDate may be NULL, which a picker's Value cannot show).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentDataBindings()
        Me.bsEventSignUp.DataSource = Me.DsEventSignUp1
        Me.bsEventSignUp.DataMember = "EventSignUps"
        Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1.Tables("PaymentTypes")
        Me.ddPaymentType.DisplayMember = "PaymentType"
        Me.ddPaymentType.ValueMember = "PaymentTypeID"
        Me.ddEventItem.DataSource = Me.DsEventItemPickList1
        Me.ddEventItem.DisplayMember = "EventPrice.Descr"
        Me.ddEventItem.ValueMember = "EventPrice.EventPriceID"
        '
        ' text fields
        '
        Dim txtBoxes() As System.Windows.Forms.Control = {Me.txtEventSignUpID, Me.txtEventID, Me.txtProfileID, Me.txtPrefix, Me.txtFName, Me.txtLName, Me.txtSuffix,
            Me.txtTitle, Me.txtOrgName, Me.txtOrgInd, Me.txtPhone, Me.txtExt, Me.txtEmail, Me.txtAddress1, Me.txtAddress2, Me.txtCity, Me.ddState, Me.txtZip,
            Me.txtZipExt, Me.txtComments, Me.txtHeadCount, Me.txtQuantity, Me.txtAmount, Me.txtPaymentOption, Me.txtCheckNum, Me.txtRefno,
            Me.txtCCNameOnCard, Me.txtCCAddress1, Me.txtCCCity, Me.ddCCState, Me.txtCCZip, Me.txtCCCreditCardNum, Me.txtCCPIN, Me.ddCCValidThroughMonth,
            Me.txtCCValidThroughYear, Me.ddTypeOfCard}
        Dim strTextColumns() As String = {"EventSignUpID", "EventID", "ProfileID", "Prefix", "FName", "LName", "Suffix",
            "Title", "OrgName", "OrgInd", "Phone", "Ext", "Email", "Address1", "Address2", "City", "State", "Zip",
            "ZipExt", "Comments", "Attendees", "Quantity", "Amount", "PaymentOption", "CheckNum", "RefNo",
            "CC_NameOnCard", "CC_BillingAddress", "CC_City", "CC_State", "CC_Zip", "CC_CardNumber", "CC_SecurityCode", "CC_MonthExpire",
            "CC_YearExpire", "CC_TypeOfCard"}
        For intIndex As Integer = 0 To txtBoxes.Length - 1
            txtBoxes(intIndex).DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsEventSignUp, strTextColumns(intIndex), True))
        Next
        Me.ddPaymentType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsEventSignUp, "PaymentTypeID", True))
        Me.ddEventItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsEventSignUp, "EventPriceID", True))
        '
        ' check boxes: a NULL bit shows unchecked (Mono's Binding throws on it otherwise) and unchecked saves as 0
        '
        Dim chkBoxes() As System.Windows.Forms.CheckBox = {Me.chkPaid, Me.chkAttended, Me.chkComp, Me.chkDoNotInvoice}
        Dim strColumns() As String = {"Paid", "Attended", "Comp", "DoNotInvoice"}
        For intIndex As Integer = 0 To chkBoxes.Length - 1
            chkBoxes(intIndex).DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsEventSignUp, strColumns(intIndex), True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
            chkBoxes(intIndex).DataBindings("Checked").DataSourceNullValue = False
        Next
    End Sub

End Class
