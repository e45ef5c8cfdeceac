Partial Class frmSettings
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label61)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 278)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(744, 115)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Authorize.NET Credit Card Settings"
        Me.GroupBox12.Visible = False
        '
        'txtAuthNetPassword
        '
        Me.txtAuthNetPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.AuthNet_Password", True))
        Me.txtAuthNetPassword.Location = New System.Drawing.Point(364, 40)
        Me.txtAuthNetPassword.Name = "txtAuthNetPassword"
        Me.txtAuthNetPassword.Size = New System.Drawing.Size(320, 22)
        Me.txtAuthNetPassword.TabIndex = 1
        Me.txtAuthNetPassword.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(364, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(161, 14)
        Me.Label57.TabIndex = 7
        Me.Label57.Text = "Authorize.NET Password"
        Me.Label57.Visible = False
        '
        'txtAuthNetTranKey
        '
        Me.txtAuthNetTranKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.AuthNet_TranKey", True))
        Me.txtAuthNetTranKey.Location = New System.Drawing.Point(16, 81)
        Me.txtAuthNetTranKey.Name = "txtAuthNetTranKey"
        Me.txtAuthNetTranKey.Size = New System.Drawing.Size(520, 22)
        Me.txtAuthNetTranKey.TabIndex = 2
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(16, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(223, 14)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "Authorize.NET API Transaction Key"
        '
        'txtAuthNetUsername
        '
        Me.txtAuthNetUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.AuthNet_Username", True))
        Me.txtAuthNetUsername.Location = New System.Drawing.Point(16, 40)
        Me.txtAuthNetUsername.Name = "txtAuthNetUsername"
        Me.txtAuthNetUsername.Size = New System.Drawing.Size(320, 22)
        Me.txtAuthNetUsername.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(16, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(158, 14)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = "Authorize.NET API Login"
        '
        'grpPayPal
        '
        Me.grpPayPal.Controls.Add(Me.Label23)
        Me.grpPayPal.Controls.Add(Me.txtpayPalIPAddress)
        Me.grpPayPal.Controls.Add(Me.Label22)
        Me.grpPayPal.Controls.Add(Me.txtPayPalUsername)
        Me.grpPayPal.Controls.Add(Me.Label21)
        Me.grpPayPal.Controls.Add(Me.lnkPayPal)
        Me.grpPayPal.Location = New System.Drawing.Point(12, 412)
        Me.grpPayPal.Name = "grpPayPal"
        Me.grpPayPal.Size = New System.Drawing.Size(744, 109)
        Me.grpPayPal.TabIndex = 3
        Me.grpPayPal.TabStop = False
        Me.grpPayPal.Text = "Pay Pal Settings"
        Me.grpPayPal.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.Label23.Location = New System.Drawing.Point(156, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(369, 12)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "(This is a local Public IP that will be passed with your transaction)"
        '
        'txtpayPalIPAddress
        '
        Me.txtpayPalIPAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.PayPal_IPAddress", True))
        Me.txtpayPalIPAddress.Location = New System.Drawing.Point(16, 77)
        Me.txtpayPalIPAddress.Name = "txtpayPalIPAddress"
        Me.txtpayPalIPAddress.Size = New System.Drawing.Size(520, 22)
        Me.txtpayPalIPAddress.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(16, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 14)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "PayPal IP Address"
        '
        'txtPayPalUsername
        '
        Me.txtPayPalUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.PayPal_Username", True))
        Me.txtPayPalUsername.Location = New System.Drawing.Point(16, 36)
        Me.txtPayPalUsername.Name = "txtPayPalUsername"
        Me.txtPayPalUsername.Size = New System.Drawing.Size(320, 22)
        Me.txtPayPalUsername.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 14)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "PayPal Username"
        '
        'lnkPayPal
        '
        Me.lnkPayPal.AutoSize = True
        Me.lnkPayPal.Location = New System.Drawing.Point(551, 80)
        Me.lnkPayPal.Name = "lnkPayPal"
        Me.lnkPayPal.Size = New System.Drawing.Size(184, 14)
        Me.lnkPayPal.TabIndex = 4
        Me.lnkPayPal.TabStop = True
        Me.lnkPayPal.Text = "Sign Up For PayPal's Service"
        Me.lnkPayPal.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkVisa)
        Me.GroupBox7.Controls.Add(Me.chkDiscover)
        Me.GroupBox7.Controls.Add(Me.chkMasterCard)
        Me.GroupBox7.Controls.Add(Me.chkAmex)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(374, 49)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Credit Cards Accepted"
        '
        'chkVisa
        '
        Me.chkVisa.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CC_AcceptVisa", True))
        Me.chkVisa.Location = New System.Drawing.Point(128, 21)
        Me.chkVisa.Name = "chkVisa"
        Me.chkVisa.Size = New System.Drawing.Size(56, 24)
        Me.chkVisa.TabIndex = 1
        Me.chkVisa.Text = "Visa"
        '
        'chkDiscover
        '
        Me.chkDiscover.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CC_AcceptDisc", True))
        Me.chkDiscover.Location = New System.Drawing.Point(280, 21)
        Me.chkDiscover.Name = "chkDiscover"
        Me.chkDiscover.Size = New System.Drawing.Size(104, 24)
        Me.chkDiscover.TabIndex = 3
        Me.chkDiscover.Text = "Discover"
        '
        'chkMasterCard
        '
        Me.chkMasterCard.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CC_AcceptMC", True))
        Me.chkMasterCard.Location = New System.Drawing.Point(16, 21)
        Me.chkMasterCard.Name = "chkMasterCard"
        Me.chkMasterCard.Size = New System.Drawing.Size(104, 24)
        Me.chkMasterCard.TabIndex = 0
        Me.chkMasterCard.Text = "MasterCard"
        '
        'chkAmex
        '
        Me.chkAmex.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CC_AcceptAmex", True))
        Me.chkAmex.Location = New System.Drawing.Point(200, 21)
        Me.chkAmex.Name = "chkAmex"
        Me.chkAmex.Size = New System.Drawing.Size(64, 24)
        Me.chkAmex.TabIndex = 2
        Me.chkAmex.Text = "Amex"
        '
        'grpTPN
        '
        Me.grpTPN.Controls.Add(Me.LinkLabel1)
        Me.grpTPN.Controls.Add(Me.txtTPNPassword)
        Me.grpTPN.Controls.Add(Me.Label8)
        Me.grpTPN.Controls.Add(Me.txtTPNEncryptionKey)
        Me.grpTPN.Controls.Add(Me.Label15)
        Me.grpTPN.Controls.Add(Me.lnkTPN)
        Me.grpTPN.Controls.Add(Me.txtTPNVendorCode)
        Me.grpTPN.Controls.Add(Me.Label12)
        Me.grpTPN.Location = New System.Drawing.Point(12, 251)
        Me.grpTPN.Name = "grpTPN"
        Me.grpTPN.Size = New System.Drawing.Size(744, 155)
        Me.grpTPN.TabIndex = 2
        Me.grpTPN.TabStop = False
        Me.grpTPN.Text = "TPN Credit Card Settings"
        Me.grpTPN.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(551, 83)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(129, 14)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "TPN Vendor Utilities"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtTPNPassword
        '
        Me.txtTPNPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TPN_Password", True))
        Me.txtTPNPassword.Location = New System.Drawing.Point(16, 80)
        Me.txtTPNPassword.Name = "txtTPNPassword"
        Me.txtTPNPassword.Size = New System.Drawing.Size(320, 22)
        Me.txtTPNPassword.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "TPN Password"
        '
        'txtTPNEncryptionKey
        '
        Me.txtTPNEncryptionKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TPN_EncryptionKey", True))
        Me.txtTPNEncryptionKey.Location = New System.Drawing.Point(16, 120)
        Me.txtTPNEncryptionKey.Name = "txtTPNEncryptionKey"
        Me.txtTPNEncryptionKey.Size = New System.Drawing.Size(520, 22)
        Me.txtTPNEncryptionKey.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 14)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "TPN Encryption key"
        '
        'lnkTPN
        '
        Me.lnkTPN.AutoSize = True
        Me.lnkTPN.Location = New System.Drawing.Point(551, 43)
        Me.lnkTPN.Name = "lnkTPN"
        Me.lnkTPN.Size = New System.Drawing.Size(166, 14)
        Me.lnkTPN.TabIndex = 3
        Me.lnkTPN.TabStop = True
        Me.lnkTPN.Text = "Sign Up For TPN's Service"
        Me.lnkTPN.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtTPNVendorCode
        '
        Me.txtTPNVendorCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TPN_VendorCode", True))
        Me.txtTPNVendorCode.Location = New System.Drawing.Point(16, 40)
        Me.txtTPNVendorCode.Name = "txtTPNVendorCode"
        Me.txtTPNVendorCode.Size = New System.Drawing.Size(320, 22)
        Me.txtTPNVendorCode.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "TPN Vendor Code"
        '
        'lblCardOnFileDisabledOverlay
        '
        Me.lblCardOnFileDisabledOverlay.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblCardOnFileDisabledOverlay.Location = New System.Drawing.Point(29, 79)
        Me.lblCardOnFileDisabledOverlay.Name = "lblCardOnFileDisabledOverlay"
        Me.lblCardOnFileDisabledOverlay.Size = New System.Drawing.Size(250, 18)
        Me.lblCardOnFileDisabledOverlay.TabIndex = 9
        Me.lblCardOnFileDisabledOverlay.Text = "Saved Card on File Enabled"
        Me.ToolTip1.SetToolTip(Me.lblCardOnFileDisabledOverlay, "Card on file not available when multiple gateways are present.")
        Me.lblCardOnFileDisabledOverlay.Visible = False
        '
        'lblArbDisabledOverlay
        '
        Me.lblArbDisabledOverlay.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblArbDisabledOverlay.Location = New System.Drawing.Point(29, 106)
        Me.lblArbDisabledOverlay.Name = "lblArbDisabledOverlay"
        Me.lblArbDisabledOverlay.Size = New System.Drawing.Size(250, 18)
        Me.lblArbDisabledOverlay.TabIndex = 9
        Me.lblArbDisabledOverlay.Text = "ARB Enabled"
        Me.lblArbDisabledOverlay.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(835, 505)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sales"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkprospectProtection)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(304, 72)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Prospect Settings"
        '
        'chkprospectProtection
        '
        Me.chkprospectProtection.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Sales_ProspectProtection", True))
        Me.chkprospectProtection.Location = New System.Drawing.Point(16, 24)
        Me.chkprospectProtection.Name = "chkprospectProtection"
        Me.chkprospectProtection.Size = New System.Drawing.Size(282, 24)
        Me.chkprospectProtection.TabIndex = 0
        Me.chkprospectProtection.Text = "Use Prospect Protection"
        '
        'tpFaxing
        '
        Me.tpFaxing.Controls.Add(Me.GroupBox2)
        Me.tpFaxing.Location = New System.Drawing.Point(4, 40)
        Me.tpFaxing.Name = "tpFaxing"
        Me.tpFaxing.Size = New System.Drawing.Size(835, 505)
        Me.tpFaxing.TabIndex = 1
        Me.tpFaxing.Text = "Faxing"
        Me.tpFaxing.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lnkFaxSignUp)
        Me.GroupBox2.Controls.Add(Me.txtFaxPassword)
        Me.GroupBox2.Controls.Add(Me.txtFaxUsername)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 144)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fax Settings"
        '
        'lnkFaxSignUp
        '
        Me.lnkFaxSignUp.Location = New System.Drawing.Point(16, 112)
        Me.lnkFaxSignUp.Name = "lnkFaxSignUp"
        Me.lnkFaxSignUp.Size = New System.Drawing.Size(184, 23)
        Me.lnkFaxSignUp.TabIndex = 3
        Me.lnkFaxSignUp.TabStop = True
        Me.lnkFaxSignUp.Text = "Sign Up For Fax Service"
        Me.lnkFaxSignUp.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtFaxPassword
        '
        Me.txtFaxPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Fax_Password", True))
        Me.txtFaxPassword.Location = New System.Drawing.Point(16, 80)
        Me.txtFaxPassword.Name = "txtFaxPassword"
        Me.txtFaxPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFaxPassword.Size = New System.Drawing.Size(184, 22)
        Me.txtFaxPassword.TabIndex = 1
        '
        'txtFaxUsername
        '
        Me.txtFaxUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Fax_Username", True))
        Me.txtFaxUsername.Location = New System.Drawing.Point(16, 40)
        Me.txtFaxUsername.Name = "txtFaxUsername"
        Me.txtFaxUsername.Size = New System.Drawing.Size(184, 22)
        Me.txtFaxUsername.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fax Username"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Fax Password"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.lblAuditTrailDisabledOverlay)
        Me.TabPage7.Controls.Add(Me.GroupBox9)
        Me.TabPage7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(835, 505)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Audit Trail"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'lblAuditTrailDisabledOverlay
        '
        Me.lblAuditTrailDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAuditTrailDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblAuditTrailDisabledOverlay.Name = "lblAuditTrailDisabledOverlay"
        Me.lblAuditTrailDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblAuditTrailDisabledOverlay.Size = New System.Drawing.Size(835, 505)
        Me.lblAuditTrailDisabledOverlay.TabIndex = 51
        Me.lblAuditTrailDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" & _
    "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblAuditTrailDisabledOverlay.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkAuditEventRegistration)
        Me.GroupBox9.Controls.Add(Me.chkAuditAffiliations)
        Me.GroupBox9.Controls.Add(Me.chkAuditBilling)
        Me.GroupBox9.Controls.Add(Me.chkAuditSalesOpportunity)
        Me.GroupBox9.Controls.Add(Me.chkAuditTasks)
        Me.GroupBox9.Controls.Add(Me.chkAuditInvoice)
        Me.GroupBox9.Controls.Add(Me.chkAuditAdjustment)
        Me.GroupBox9.Controls.Add(Me.chkAuditProfile)
        Me.GroupBox9.Controls.Add(Me.chkAuditPayment)
        Me.GroupBox9.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(448, 296)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Record Audit Trail Information For The Following Tables"
        '
        'chkAuditEventRegistration
        '
        Me.chkAuditEventRegistration.AutoSize = True
        Me.chkAuditEventRegistration.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_EventRegistration", True))
        Me.chkAuditEventRegistration.Location = New System.Drawing.Point(16, 256)
        Me.chkAuditEventRegistration.Name = "chkAuditEventRegistration"
        Me.chkAuditEventRegistration.Size = New System.Drawing.Size(142, 18)
        Me.chkAuditEventRegistration.TabIndex = 7
        Me.chkAuditEventRegistration.Text = "Event Registration"
        '
        'chkAuditAffiliations
        '
        Me.chkAuditAffiliations.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Affiliation", True))
        Me.chkAuditAffiliations.Location = New System.Drawing.Point(16, 256)
        Me.chkAuditAffiliations.Name = "chkAuditAffiliations"
        Me.chkAuditAffiliations.Size = New System.Drawing.Size(184, 24)
        Me.chkAuditAffiliations.TabIndex = 7
        Me.chkAuditAffiliations.Text = "Affiliations"
        '
        'chkAuditBilling
        '
        Me.chkAuditBilling.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Billing", True))
        Me.chkAuditBilling.Location = New System.Drawing.Point(16, 64)
        Me.chkAuditBilling.Name = "chkAuditBilling"
        Me.chkAuditBilling.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditBilling.TabIndex = 6
        Me.chkAuditBilling.Text = "Billings"
        '
        'chkAuditSalesOpportunity
        '
        Me.chkAuditSalesOpportunity.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_SalesOpportunity", True))
        Me.chkAuditSalesOpportunity.Location = New System.Drawing.Point(16, 192)
        Me.chkAuditSalesOpportunity.Name = "chkAuditSalesOpportunity"
        Me.chkAuditSalesOpportunity.Size = New System.Drawing.Size(168, 24)
        Me.chkAuditSalesOpportunity.TabIndex = 5
        Me.chkAuditSalesOpportunity.Text = "Sales Opportunities"
        '
        'chkAuditTasks
        '
        Me.chkAuditTasks.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Tasks", True))
        Me.chkAuditTasks.Location = New System.Drawing.Point(16, 224)
        Me.chkAuditTasks.Name = "chkAuditTasks"
        Me.chkAuditTasks.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditTasks.TabIndex = 4
        Me.chkAuditTasks.Text = "Tasks"
        '
        'chkAuditInvoice
        '
        Me.chkAuditInvoice.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Invoice", True))
        Me.chkAuditInvoice.Location = New System.Drawing.Point(16, 96)
        Me.chkAuditInvoice.Name = "chkAuditInvoice"
        Me.chkAuditInvoice.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditInvoice.TabIndex = 3
        Me.chkAuditInvoice.Text = "Invoices"
        '
        'chkAuditAdjustment
        '
        Me.chkAuditAdjustment.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Adjustment", True))
        Me.chkAuditAdjustment.Location = New System.Drawing.Point(16, 160)
        Me.chkAuditAdjustment.Name = "chkAuditAdjustment"
        Me.chkAuditAdjustment.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditAdjustment.TabIndex = 2
        Me.chkAuditAdjustment.Text = "Adjustments"
        '
        'chkAuditProfile
        '
        Me.chkAuditProfile.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Profile", True))
        Me.chkAuditProfile.Location = New System.Drawing.Point(16, 32)
        Me.chkAuditProfile.Name = "chkAuditProfile"
        Me.chkAuditProfile.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditProfile.TabIndex = 1
        Me.chkAuditProfile.Text = "Profiles"
        '
        'chkAuditPayment
        '
        Me.chkAuditPayment.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.AUDIT_Payment", True))
        Me.chkAuditPayment.Location = New System.Drawing.Point(16, 128)
        Me.chkAuditPayment.Name = "chkAuditPayment"
        Me.chkAuditPayment.Size = New System.Drawing.Size(104, 24)
        Me.chkAuditPayment.TabIndex = 0
        Me.chkAuditPayment.Text = "Payments"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(835, 505)
        Me.TabPage3.TabIndex = 7
        Me.TabPage3.Text = "QuickBooks"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdConnectToQuickBooks)
        Me.GroupBox3.Controls.Add(Me.cmdLookUQBComFile)
        Me.GroupBox3.Controls.Add(Me.txtQBApplicationDirectory)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtQBCompanyFile)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(744, 146)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "QuickBooks Settings"
        '
        'cmdConnectToQuickBooks
        '
        Me.cmdConnectToQuickBooks.Location = New System.Drawing.Point(16, 116)
        Me.cmdConnectToQuickBooks.Name = "cmdConnectToQuickBooks"
        Me.cmdConnectToQuickBooks.Size = New System.Drawing.Size(202, 23)
        Me.cmdConnectToQuickBooks.TabIndex = 3
        Me.cmdConnectToQuickBooks.Text = "Connect To QuickBooks"
        '
        'cmdLookUQBComFile
        '
        Me.cmdLookUQBComFile.Location = New System.Drawing.Point(696, 40)
        Me.cmdLookUQBComFile.Name = "cmdLookUQBComFile"
        Me.cmdLookUQBComFile.Size = New System.Drawing.Size(32, 23)
        Me.cmdLookUQBComFile.TabIndex = 9
        Me.cmdLookUQBComFile.Text = "..."
        '
        'txtQBApplicationDirectory
        '
        Me.txtQBApplicationDirectory.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.QB_ApplicationDirectory", True))
        Me.txtQBApplicationDirectory.Location = New System.Drawing.Point(16, 88)
        Me.txtQBApplicationDirectory.Name = "txtQBApplicationDirectory"
        Me.txtQBApplicationDirectory.Size = New System.Drawing.Size(680, 22)
        Me.txtQBApplicationDirectory.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(296, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "QuickBooks Application Directory"
        '
        'txtQBCompanyFile
        '
        Me.txtQBCompanyFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.QB_CompanyFile", True))
        Me.txtQBCompanyFile.Location = New System.Drawing.Point(16, 40)
        Me.txtQBCompanyFile.Name = "txtQBCompanyFile"
        Me.txtQBCompanyFile.Size = New System.Drawing.Size(680, 22)
        Me.txtQBCompanyFile.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(216, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "QuickBooks Company File"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.GroupBox13)
        Me.TabPage15.Location = New System.Drawing.Point(4, 40)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(835, 505)
        Me.TabPage15.TabIndex = 15
        Me.TabPage15.Text = "Microsoft Dynamics GP"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label63)
        Me.GroupBox13.Controls.Add(Me.cmbConnectToMicrosoftDynamics)
        Me.GroupBox13.Controls.Add(Me.txtMDGP_ConnectionString)
        Me.GroupBox13.Controls.Add(Me.Label62)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(744, 146)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Microsoft Dyanmics Settings"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(9, 36)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label63.Size = New System.Drawing.Size(537, 14)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "(SAMPLE:  data source=MyServerName;initial catalog=TWO;integrated security=sspi"
        '
        'cmbConnectToMicrosoftDynamics
        '
        Me.cmbConnectToMicrosoftDynamics.Location = New System.Drawing.Point(6, 92)
        Me.cmbConnectToMicrosoftDynamics.Name = "cmbConnectToMicrosoftDynamics"
        Me.cmbConnectToMicrosoftDynamics.Size = New System.Drawing.Size(252, 23)
        Me.cmbConnectToMicrosoftDynamics.TabIndex = 3
        Me.cmbConnectToMicrosoftDynamics.Text = "Connect To Microsoft Dynamics GP"
        '
        'txtMDGP_ConnectionString
        '
        Me.txtMDGP_ConnectionString.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.MDGP_ConnectionString", True))
        Me.txtMDGP_ConnectionString.Location = New System.Drawing.Point(6, 64)
        Me.txtMDGP_ConnectionString.Name = "txtMDGP_ConnectionString"
        Me.txtMDGP_ConnectionString.Size = New System.Drawing.Size(720, 22)
        Me.txtMDGP_ConnectionString.TabIndex = 6
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(6, 18)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(275, 14)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Microsoft Dyanamics GP Connection String "
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.lnkViewAccountingPackages)
        Me.TabPage16.Location = New System.Drawing.Point(4, 40)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(835, 505)
        Me.TabPage16.TabIndex = 16
        Me.TabPage16.Text = "Accounting Package Integration"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'lnkViewAccountingPackages
        '
        Me.lnkViewAccountingPackages.AutoSize = True
        Me.lnkViewAccountingPackages.Location = New System.Drawing.Point(32, 22)
        Me.lnkViewAccountingPackages.Name = "lnkViewAccountingPackages"
        Me.lnkViewAccountingPackages.Size = New System.Drawing.Size(202, 14)
        Me.lnkViewAccountingPackages.TabIndex = 0
        Me.lnkViewAccountingPackages.TabStop = True
        Me.lnkViewAccountingPackages.Text = "Edit/View Accounting Packages"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox4)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(835, 505)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Web Content"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkRequireApproval)
        Me.GroupBox4.Controls.Add(Me.ddWebControlApprovalRole)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(748, 91)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Web Content"
        '
        'chkRequireApproval
        '
        Me.chkRequireApproval.AutoSize = True
        Me.chkRequireApproval.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.WebContent_RequireApproval", True))
        Me.chkRequireApproval.Location = New System.Drawing.Point(19, 21)
        Me.chkRequireApproval.Name = "chkRequireApproval"
        Me.chkRequireApproval.Size = New System.Drawing.Size(539, 18)
        Me.chkRequireApproval.TabIndex = 2
        Me.chkRequireApproval.Text = "Require approval for web content records before they can appear on the website"
        Me.chkRequireApproval.UseVisualStyleBackColor = True
        '
        'ddWebControlApprovalRole
        '
        Me.ddWebControlApprovalRole.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.WebContent_ApprovalRole", True))
        Me.ddWebControlApprovalRole.DataSource = Me.dsUserRoles
        Me.ddWebControlApprovalRole.DisplayMember = "Table1.Role"
        Me.ddWebControlApprovalRole.FormattingEnabled = True
        Me.ddWebControlApprovalRole.Location = New System.Drawing.Point(282, 45)
        Me.ddWebControlApprovalRole.Name = "ddWebControlApprovalRole"
        Me.ddWebControlApprovalRole.Size = New System.Drawing.Size(295, 22)
        Me.ddWebControlApprovalRole.TabIndex = 1
        Me.ddWebControlApprovalRole.ValueMember = "Table1.RoleID"
        '
        'dsUserRoles
        '
        Me.dsUserRoles.DataSetName = "NewDataSet"
        Me.dsUserRoles.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn3, Me.DataColumn4})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "RoleID"
        Me.DataColumn3.DataType = GetType(Integer)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Role"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(16, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(402, 23)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "User Role that can approve web content"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox6)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(835, 505)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "Online Payments"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtReceiptSubject)
        Me.GroupBox6.Controls.Add(Me.Label72)
        Me.GroupBox6.Controls.Add(Me.txtReceiptSenderName)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.Controls.Add(Me.txtReceiptSenderEmail)
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.txtAutomaticReceiptMessageText)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.cbEnableAutomaticReceipts)
        Me.GroupBox6.Controls.Add(Me.ddCCProcessMethod)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.ddPaymentType)
        Me.GroupBox6.Controls.Add(Me.lblAnnonymousProfileName)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.cmdLookUpAnnonymousProfileID)
        Me.GroupBox6.Controls.Add(Me.txtAnnonymousProfileID)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(744, 457)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Default Online Payment Settings"
        '
        'txtReceiptSubject
        '
        Me.txtReceiptSubject.Location = New System.Drawing.Point(119, 212)
        Me.txtReceiptSubject.Name = "txtReceiptSubject"
        Me.txtReceiptSubject.Size = New System.Drawing.Size(270, 22)
        Me.txtReceiptSubject.TabIndex = 36
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 215)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(104, 14)
        Me.Label72.TabIndex = 35
        Me.Label72.Text = "Receipt Subject"
        '
        'txtReceiptSenderName
        '
        Me.txtReceiptSenderName.Location = New System.Drawing.Point(505, 184)
        Me.txtReceiptSenderName.Name = "txtReceiptSenderName"
        Me.txtReceiptSenderName.Size = New System.Drawing.Size(233, 22)
        Me.txtReceiptSenderName.TabIndex = 34
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(407, 187)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(92, 14)
        Me.Label71.TabIndex = 33
        Me.Label71.Text = "Sender Name"
        '
        'txtReceiptSenderEmail
        '
        Me.txtReceiptSenderEmail.Location = New System.Drawing.Point(151, 184)
        Me.txtReceiptSenderEmail.Name = "txtReceiptSenderEmail"
        Me.txtReceiptSenderEmail.Size = New System.Drawing.Size(238, 22)
        Me.txtReceiptSenderEmail.TabIndex = 32
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(6, 187)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(139, 14)
        Me.Label70.TabIndex = 31
        Me.Label70.Text = "Receipt Sender Email"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(6, 164)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(345, 14)
        Me.Label66.TabIndex = 30
        Me.Label66.Text = "Enable automatic receipts for Online Billpay payments"
        '
        'txtAutomaticReceiptMessageText
        '
        Me.txtAutomaticReceiptMessageText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutomaticReceiptMessageText.Location = New System.Drawing.Point(6, 255)
        Me.txtAutomaticReceiptMessageText.Multiline = True
        Me.txtAutomaticReceiptMessageText.Name = "txtAutomaticReceiptMessageText"
        Me.txtAutomaticReceiptMessageText.Size = New System.Drawing.Size(732, 196)
        Me.txtAutomaticReceiptMessageText.TabIndex = 29
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(6, 238)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(255, 14)
        Me.Label67.TabIndex = 28
        Me.Label67.Text = "Additional text to display on the receipt"
        '
        'cbEnableAutomaticReceipts
        '
        Me.cbEnableAutomaticReceipts.AutoSize = True
        Me.cbEnableAutomaticReceipts.Location = New System.Drawing.Point(350, 165)
        Me.cbEnableAutomaticReceipts.Name = "cbEnableAutomaticReceipts"
        Me.cbEnableAutomaticReceipts.Size = New System.Drawing.Size(15, 14)
        Me.cbEnableAutomaticReceipts.TabIndex = 27
        Me.cbEnableAutomaticReceipts.UseVisualStyleBackColor = True
        '
        'ddCCProcessMethod
        '
        Me.ddCCProcessMethod.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.Revenue_CCProcessMethod", True))
        Me.ddCCProcessMethod.DataSource = Me.dsCreditCardProcessingMethod
        Me.ddCCProcessMethod.DisplayMember = "Table1.Descr"
        Me.ddCCProcessMethod.FormattingEnabled = True
        Me.ddCCProcessMethod.Location = New System.Drawing.Point(6, 133)
        Me.ddCCProcessMethod.Name = "ddCCProcessMethod"
        Me.ddCCProcessMethod.Size = New System.Drawing.Size(732, 22)
        Me.ddCCProcessMethod.TabIndex = 25
        Me.ddCCProcessMethod.ValueMember = "Table1.Value"
        Me.ddCCProcessMethod.Visible = False
        '
        'dsCreditCardProcessingMethod
        '
        Me.dsCreditCardProcessingMethod.DataSetName = "NewDataSet"
        Me.dsCreditCardProcessingMethod.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Descr"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Value"
        Me.DataColumn6.DataType = GetType(Integer)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(280, 14)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "eCommerce Credit Card Processing Method"
        Me.Label29.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(161, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(346, 12)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "(This is the profileid to use for anonymous online purchases)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(221, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(494, 12)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "(This is payment type will be applied to all online payments unless otherwise spe" & _
    "cified)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(208, 14)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "Online Payment's Payment Type"
        '
        'ddPaymentType
        '
        Me.ddPaymentType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.Revenue_DefaultPaymentTypeID", True))
        Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1
        Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
        Me.ddPaymentType.FormattingEnabled = True
        Me.ddPaymentType.Location = New System.Drawing.Point(6, 87)
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(732, 22)
        Me.ddPaymentType.TabIndex = 20
        Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
        '
        'DsPaymentTypePickList1
        '
        Me.DsPaymentTypePickList1.DataSetName = "dsPaymentTypePickList"
        Me.DsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblAnnonymousProfileName
        '
        Me.lblAnnonymousProfileName.AutoSize = True
        Me.lblAnnonymousProfileName.Location = New System.Drawing.Point(160, 43)
        Me.lblAnnonymousProfileName.Name = "lblAnnonymousProfileName"
        Me.lblAnnonymousProfileName.Size = New System.Drawing.Size(40, 14)
        Me.lblAnnonymousProfileName.TabIndex = 19
        Me.lblAnnonymousProfileName.Text = "None"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(141, 14)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Anonymous ProfileID "
        '
        'cmdLookUpAnnonymousProfileID
        '
        Me.cmdLookUpAnnonymousProfileID.Location = New System.Drawing.Point(113, 39)
        Me.cmdLookUpAnnonymousProfileID.Name = "cmdLookUpAnnonymousProfileID"
        Me.cmdLookUpAnnonymousProfileID.Size = New System.Drawing.Size(32, 23)
        Me.cmdLookUpAnnonymousProfileID.TabIndex = 17
        Me.cmdLookUpAnnonymousProfileID.Text = "..."
        '
        'txtAnnonymousProfileID
        '
        Me.txtAnnonymousProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Revenue_AnnonymousProfileID", True))
        Me.txtAnnonymousProfileID.Location = New System.Drawing.Point(6, 39)
        Me.txtAnnonymousProfileID.Name = "txtAnnonymousProfileID"
        Me.txtAnnonymousProfileID.ReadOnly = True
        Me.txtAnnonymousProfileID.Size = New System.Drawing.Size(101, 22)
        Me.txtAnnonymousProfileID.TabIndex = 0
        '
        'tpExactTarget
        '
        Me.tpExactTarget.Controls.Add(Me.TabControl2)
        Me.tpExactTarget.Location = New System.Drawing.Point(4, 61)
        Me.tpExactTarget.Name = "tpExactTarget"
        Me.tpExactTarget.Size = New System.Drawing.Size(835, 484)
        Me.tpExactTarget.TabIndex = 10
        Me.tpExactTarget.Text = "Email Providers"
        Me.tpExactTarget.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tpConstantContact)
        Me.TabControl2.Controls.Add(Me.tpExactTarget2)
        Me.TabControl2.Controls.Add(Me.tpInformz)
        Me.TabControl2.Controls.Add(Me.tpMailChimp)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(835, 484)
        Me.TabControl2.TabIndex = 3
        '
        'tpConstantContact
        '
        Me.tpConstantContact.Controls.Add(Me.grpConstantContact)
        Me.tpConstantContact.Location = New System.Drawing.Point(4, 23)
        Me.tpConstantContact.Name = "tpConstantContact"
        Me.tpConstantContact.Padding = New System.Windows.Forms.Padding(3)
        Me.tpConstantContact.Size = New System.Drawing.Size(827, 457)
        Me.tpConstantContact.TabIndex = 0
        Me.tpConstantContact.Text = "Constant Contact"
        Me.tpConstantContact.UseVisualStyleBackColor = True
        '
        'grpConstantContact
        '
        Me.grpConstantContact.AutoSize = True
        Me.grpConstantContact.Controls.Add(Me.txtConstantContact_Password)
        Me.grpConstantContact.Controls.Add(Me.txtConstantContact_Username)
        Me.grpConstantContact.Controls.Add(Me.Label68)
        Me.grpConstantContact.Controls.Add(Me.Label69)
        Me.grpConstantContact.Location = New System.Drawing.Point(3, 3)
        Me.grpConstantContact.Name = "grpConstantContact"
        Me.grpConstantContact.Size = New System.Drawing.Size(260, 136)
        Me.grpConstantContact.TabIndex = 1
        Me.grpConstantContact.TabStop = False
        Me.grpConstantContact.Text = "Constant Contact Settings:"
        '
        'txtConstantContact_Password
        '
        Me.txtConstantContact_Password.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ConstantContact_Password", True))
        Me.txtConstantContact_Password.Location = New System.Drawing.Point(15, 85)
        Me.txtConstantContact_Password.Name = "txtConstantContact_Password"
        Me.txtConstantContact_Password.Size = New System.Drawing.Size(186, 22)
        Me.txtConstantContact_Password.TabIndex = 1
        '
        'txtConstantContact_Username
        '
        Me.txtConstantContact_Username.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ConstantContact_Username", True))
        Me.txtConstantContact_Username.Location = New System.Drawing.Point(15, 43)
        Me.txtConstantContact_Username.Name = "txtConstantContact_Username"
        Me.txtConstantContact_Username.Size = New System.Drawing.Size(186, 22)
        Me.txtConstantContact_Username.TabIndex = 0
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(15, 68)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(74, 14)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Password:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(15, 26)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(76, 14)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Username:"
        '
        'tpExactTarget2
        '
        Me.tpExactTarget2.Controls.Add(Me.GroupBox10)
        Me.tpExactTarget2.Location = New System.Drawing.Point(4, 22)
        Me.tpExactTarget2.Name = "tpExactTarget2"
        Me.tpExactTarget2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExactTarget2.Size = New System.Drawing.Size(827, 458)
        Me.tpExactTarget2.TabIndex = 1
        Me.tpExactTarget2.Text = "Exact Target"
        Me.tpExactTarget2.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.AutoSize = True
        Me.GroupBox10.Controls.Add(Me.txtETEntityID)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.txtETFTPPassword)
        Me.GroupBox10.Controls.Add(Me.txtETFTPUsername)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.txtETPassword)
        Me.GroupBox10.Controls.Add(Me.txtETUsername)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(260, 296)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Exact Target Settings:"
        '
        'txtETEntityID
        '
        Me.txtETEntityID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ET_EntityID", True))
        Me.txtETEntityID.Location = New System.Drawing.Point(15, 139)
        Me.txtETEntityID.Name = "txtETEntityID"
        Me.txtETEntityID.Size = New System.Drawing.Size(186, 22)
        Me.txtETEntityID.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 118)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 14)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Entity ID:"
        '
        'txtETFTPPassword
        '
        Me.txtETFTPPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ET_FTPPassword", True))
        Me.txtETFTPPassword.Location = New System.Drawing.Point(12, 227)
        Me.txtETFTPPassword.Name = "txtETFTPPassword"
        Me.txtETFTPPassword.Size = New System.Drawing.Size(186, 22)
        Me.txtETFTPPassword.TabIndex = 4
        Me.txtETFTPPassword.Visible = False
        '
        'txtETFTPUsername
        '
        Me.txtETFTPUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ET_FTPUsername", True))
        Me.txtETFTPUsername.Location = New System.Drawing.Point(12, 185)
        Me.txtETFTPUsername.Name = "txtETFTPUsername"
        Me.txtETFTPUsername.Size = New System.Drawing.Size(186, 22)
        Me.txtETFTPUsername.TabIndex = 3
        Me.txtETFTPUsername.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 210)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(189, 14)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "FTP Password (if necessary):"
        Me.Label32.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 168)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(191, 14)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "FTP Username (if necessary):"
        Me.Label33.Visible = False
        '
        'txtETPassword
        '
        Me.txtETPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ET_Password", True))
        Me.txtETPassword.Location = New System.Drawing.Point(15, 89)
        Me.txtETPassword.Name = "txtETPassword"
        Me.txtETPassword.Size = New System.Drawing.Size(186, 22)
        Me.txtETPassword.TabIndex = 1
        '
        'txtETUsername
        '
        Me.txtETUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.ET_Username", True))
        Me.txtETUsername.Location = New System.Drawing.Point(15, 39)
        Me.txtETUsername.Name = "txtETUsername"
        Me.txtETUsername.Size = New System.Drawing.Size(186, 22)
        Me.txtETUsername.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, 14)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Password:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(15, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 14)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Username:"
        '
        'tpInformz
        '
        Me.tpInformz.AutoScroll = True
        Me.tpInformz.Controls.Add(Me.GroupBox16)
        Me.tpInformz.Location = New System.Drawing.Point(4, 22)
        Me.tpInformz.Name = "tpInformz"
        Me.tpInformz.Size = New System.Drawing.Size(827, 458)
        Me.tpInformz.TabIndex = 2
        Me.tpInformz.Text = "Informz"
        Me.tpInformz.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.AutoSize = True
        Me.GroupBox16.Controls.Add(Me.Panel1)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(452, 496)
        Me.GroupBox16.TabIndex = 3
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Informz Settings - BETA"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.cbInformzSyncAllMainContacts)
        Me.Panel1.Controls.Add(Me.Label78)
        Me.Panel1.Controls.Add(Me.Label73)
        Me.Panel1.Controls.Add(Me.ddInformzContactType)
        Me.Panel1.Controls.Add(Me.txtInformzUsername)
        Me.Panel1.Controls.Add(Me.Label77)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.btnAddInformzAffCode)
        Me.Panel1.Controls.Add(Me.txtInformzPassword)
        Me.Panel1.Controls.Add(Me.lstInformzAffCodes)
        Me.Panel1.Controls.Add(Me.Label75)
        Me.Panel1.Controls.Add(Me.Label76)
        Me.Panel1.Controls.Add(Me.txtInformzBrandId)
        Me.Panel1.Controls.Add(Me.ddInformzAffCodes)
        Me.Panel1.Controls.Add(Me.cbInformzSyncRelatedProfiles)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(446, 475)
        Me.Panel1.TabIndex = 13
        '
        'cbInformzSyncAllMainContacts
        '
        Me.cbInformzSyncAllMainContacts.AutoSize = True
        Me.cbInformzSyncAllMainContacts.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Informz_SyncMainContacts", True))
        Me.cbInformzSyncAllMainContacts.Location = New System.Drawing.Point(22, 213)
        Me.cbInformzSyncAllMainContacts.Name = "cbInformzSyncAllMainContacts"
        Me.cbInformzSyncAllMainContacts.Size = New System.Drawing.Size(286, 18)
        Me.cbInformzSyncAllMainContacts.TabIndex = 12
        Me.cbInformzSyncAllMainContacts.Text = "Sync all Main Contacts of Member profiles"
        Me.cbInformzSyncAllMainContacts.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(19, 162)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(317, 14)
        Me.Label78.TabIndex = 12
        Me.Label78.Text = "Create contacts using the following contact type:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(19, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(71, 14)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "Username"
        '
        'ddInformzContactType
        '
        Me.ddInformzContactType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.DsSettings1, "Settings.Informz_ContactType", True))
        Me.ddInformzContactType.FormattingEnabled = True
        Me.ddInformzContactType.Location = New System.Drawing.Point(22, 183)
        Me.ddInformzContactType.Name = "ddInformzContactType"
        Me.ddInformzContactType.Size = New System.Drawing.Size(394, 22)
        Me.ddInformzContactType.TabIndex = 11
        '
        'txtInformzUsername
        '
        Me.txtInformzUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Informz_Username", True))
        Me.txtInformzUsername.Location = New System.Drawing.Point(22, 25)
        Me.txtInformzUsername.Name = "txtInformzUsername"
        Me.txtInformzUsername.Size = New System.Drawing.Size(186, 22)
        Me.txtInformzUsername.TabIndex = 1
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(19, 461)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(158, 14)
        Me.Label77.TabIndex = 10
        Me.Label77.Text = "(Double click to remove)"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(19, 54)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(69, 14)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "Password"
        '
        'btnAddInformzAffCode
        '
        Me.btnAddInformzAffCode.AutoSize = True
        Me.btnAddInformzAffCode.Location = New System.Drawing.Point(341, 292)
        Me.btnAddInformzAffCode.Name = "btnAddInformzAffCode"
        Me.btnAddInformzAffCode.Size = New System.Drawing.Size(75, 28)
        Me.btnAddInformzAffCode.TabIndex = 15
        Me.btnAddInformzAffCode.Text = "Add"
        Me.btnAddInformzAffCode.UseVisualStyleBackColor = True
        '
        'txtInformzPassword
        '
        Me.txtInformzPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Informz_Password", True))
        Me.txtInformzPassword.Location = New System.Drawing.Point(22, 75)
        Me.txtInformzPassword.Name = "txtInformzPassword"
        Me.txtInformzPassword.Size = New System.Drawing.Size(186, 22)
        Me.txtInformzPassword.TabIndex = 3
        '
        'lstInformzAffCodes
        '
        Me.lstInformzAffCodes.FormattingEnabled = True
        Me.lstInformzAffCodes.ItemHeight = 14
        Me.lstInformzAffCodes.Location = New System.Drawing.Point(22, 328)
        Me.lstInformzAffCodes.Name = "lstInformzAffCodes"
        Me.lstInformzAffCodes.Size = New System.Drawing.Size(394, 130)
        Me.lstInformzAffCodes.TabIndex = 16
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(19, 104)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(57, 14)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "BrandId"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(19, 275)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(269, 14)
        Me.Label76.TabIndex = 7
        Me.Label76.Text = "Create lists from the following affiliations:"
        '
        'txtInformzBrandId
        '
        Me.txtInformzBrandId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.Informz_BrandId", True))
        Me.txtInformzBrandId.Location = New System.Drawing.Point(22, 125)
        Me.txtInformzBrandId.Name = "txtInformzBrandId"
        Me.txtInformzBrandId.Size = New System.Drawing.Size(186, 22)
        Me.txtInformzBrandId.TabIndex = 5
        '
        'ddInformzAffCodes
        '
        Me.ddInformzAffCodes.FormattingEnabled = True
        Me.ddInformzAffCodes.Location = New System.Drawing.Point(22, 296)
        Me.ddInformzAffCodes.Name = "ddInformzAffCodes"
        Me.ddInformzAffCodes.Size = New System.Drawing.Size(313, 22)
        Me.ddInformzAffCodes.TabIndex = 14
        '
        'cbInformzSyncRelatedProfiles
        '
        Me.cbInformzSyncRelatedProfiles.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbInformzSyncRelatedProfiles.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Informz_SyncRelatedComProfiles", True))
    End Sub

End Class
