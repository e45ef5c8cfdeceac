Partial Class frmAdCampaign
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemTaxPercent)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(650, 218)
        Me.GroupBox1.TabIndex = 160
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Item:"
        '
        'txtDefaultServicePeriodMonths
        '
        Me.txtDefaultServicePeriodMonths.Location = New System.Drawing.Point(587, 179)
        Me.txtDefaultServicePeriodMonths.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDefaultServicePeriodMonths.Name = "txtDefaultServicePeriodMonths"
        Me.txtDefaultServicePeriodMonths.Size = New System.Drawing.Size(56, 22)
        Me.txtDefaultServicePeriodMonths.TabIndex = 6
        Me.txtDefaultServicePeriodMonths.Text = "12"
        Me.txtDefaultServicePeriodMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAvailable
        '
        Me.txtAvailable.Location = New System.Drawing.Point(550, 97)
        Me.txtAvailable.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAvailable.Name = "txtAvailable"
        Me.txtAvailable.ReadOnly = True
        Me.txtAvailable.Size = New System.Drawing.Size(93, 22)
        Me.txtAvailable.TabIndex = 157
        Me.txtAvailable.Text = "0"
        Me.txtAvailable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddAdCampaignItemItemNum
        '
        Me.ddAdCampaignItemItemNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAdCampaignItemItemNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdCampaignItemItemNum.FormattingEnabled = True
        Me.ddAdCampaignItemItemNum.Location = New System.Drawing.Point(199, 69)
        Me.ddAdCampaignItemItemNum.Name = "ddAdCampaignItemItemNum"
        Me.ddAdCampaignItemItemNum.Size = New System.Drawing.Size(445, 22)
        Me.ddAdCampaignItemItemNum.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Revenue Item:"
        '
        'txtSold
        '
        Me.txtSold.Location = New System.Drawing.Point(360, 97)
        Me.txtSold.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSold.Name = "txtSold"
        Me.txtSold.ReadOnly = True
        Me.txtSold.Size = New System.Drawing.Size(106, 22)
        Me.txtSold.TabIndex = 155
        Me.txtSold.Text = "0"
        Me.txtSold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdCampaignItemDescr
        '
        Me.txtAdCampaignItemDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdCampaignItemDescr.Location = New System.Drawing.Point(199, 41)
        Me.txtAdCampaignItemDescr.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemDescr.Name = "txtAdCampaignItemDescr"
        Me.txtAdCampaignItemDescr.Size = New System.Drawing.Size(444, 22)
        Me.txtAdCampaignItemDescr.TabIndex = 0
        '
        'txtAdCampaignItemID
        '
        Me.txtAdCampaignItemID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdCampaignItemID.Location = New System.Drawing.Point(568, 13)
        Me.txtAdCampaignItemID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemID.Name = "txtAdCampaignItemID"
        Me.txtAdCampaignItemID.ReadOnly = True
        Me.txtAdCampaignItemID.Size = New System.Drawing.Size(75, 22)
        Me.txtAdCampaignItemID.TabIndex = 16
        Me.txtAdCampaignItemID.Text = "0"
        Me.txtAdCampaignItemID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdCampaignItemQuantity
        '
        Me.txtAdCampaignItemQuantity.Location = New System.Drawing.Point(199, 97)
        Me.txtAdCampaignItemQuantity.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemQuantity.Name = "txtAdCampaignItemQuantity"
        Me.txtAdCampaignItemQuantity.Size = New System.Drawing.Size(106, 22)
        Me.txtAdCampaignItemQuantity.TabIndex = 2
        Me.txtAdCampaignItemQuantity.Text = "0"
        Me.txtAdCampaignItemQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(312, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 14)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "%"
        '
        'txtAdCampaignItemRate
        '
        Me.txtAdCampaignItemRate.Location = New System.Drawing.Point(199, 125)
        Me.txtAdCampaignItemRate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemRate.Name = "txtAdCampaignItemRate"
        Me.txtAdCampaignItemRate.Size = New System.Drawing.Size(106, 22)
        Me.txtAdCampaignItemRate.TabIndex = 3
        Me.txtAdCampaignItemRate.Text = "0"
        Me.txtAdCampaignItemRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdCampaignItemTaxFlatfee
        '
        Me.txtAdCampaignItemTaxFlatfee.Location = New System.Drawing.Point(199, 181)
        Me.txtAdCampaignItemTaxFlatfee.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemTaxFlatfee.Name = "txtAdCampaignItemTaxFlatfee"
        Me.txtAdCampaignItemTaxFlatfee.Size = New System.Drawing.Size(106, 22)
        Me.txtAdCampaignItemTaxFlatfee.TabIndex = 5
        Me.txtAdCampaignItemTaxFlatfee.Text = "0"
        Me.txtAdCampaignItemTaxFlatfee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdCampaignItemTaxPercent
        '
        Me.txtAdCampaignItemTaxPercent.Location = New System.Drawing.Point(199, 153)
        Me.txtAdCampaignItemTaxPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignItemTaxPercent.Name = "txtAdCampaignItemTaxPercent"
        Me.txtAdCampaignItemTaxPercent.Size = New System.Drawing.Size(106, 22)
        Me.txtAdCampaignItemTaxPercent.TabIndex = 4
        Me.txtAdCampaignItemTaxPercent.Text = "0"
        Me.txtAdCampaignItemTaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdSaveCampaignItem
        '
        Me.cmdSaveCampaignItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveCampaignItem.Location = New System.Drawing.Point(85, 241)
        Me.cmdSaveCampaignItem.Name = "cmdSaveCampaignItem"
        Me.cmdSaveCampaignItem.Size = New System.Drawing.Size(75, 23)
        Me.cmdSaveCampaignItem.TabIndex = 1
        Me.cmdSaveCampaignItem.Text = "Save"
        Me.cmdSaveCampaignItem.UseVisualStyleBackColor = True
        '
        'cmdNewCampaignItem
        '
        Me.cmdNewCampaignItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNewCampaignItem.Location = New System.Drawing.Point(4, 241)
        Me.cmdNewCampaignItem.Name = "cmdNewCampaignItem"
        Me.cmdNewCampaignItem.Size = New System.Drawing.Size(75, 23)
        Me.cmdNewCampaignItem.TabIndex = 0
        Me.cmdNewCampaignItem.Text = "New"
        Me.cmdNewCampaignItem.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.dgAdCampaignOrder)
        Me.TabPage2.Controls.Add(Me.ddOrdersFilter)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(777, 530)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Orders"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgAdCampaignOrder
        '
        Me.dgAdCampaignOrder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAdCampaignOrder.Columns.Add(Me.colReportName2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCampaign)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCampaignItem)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOrderID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAdCampaignID2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colSoldBy)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOrgName)
        Me.dgAdCampaignOrder.Columns.Add(Me.colBusinessCategory)
        Me.dgAdCampaignOrder.Columns.Add(Me.colContactPerson)
        Me.dgAdCampaignOrder.Columns.Add(Me.colTitle)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAddress1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAddress2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCity)
        Me.dgAdCampaignOrder.Columns.Add(Me.colState)
        Me.dgAdCampaignOrder.Columns.Add(Me.colZip)
        Me.dgAdCampaignOrder.Columns.Add(Me.colPhone)
        Me.dgAdCampaignOrder.Columns.Add(Me.colFax)
        Me.dgAdCampaignOrder.Columns.Add(Me.colMobile)
        Me.dgAdCampaignOrder.Columns.Add(Me.colEmail2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colWebsite2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colPaymentType)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCardType)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCardNumber)
        Me.dgAdCampaignOrder.Columns.Add(Me.colNameOnCard)
        Me.dgAdCampaignOrder.Columns.Add(Me.colPIN)
        Me.dgAdCampaignOrder.Columns.Add(Me.colValidThruMonth)
        Me.dgAdCampaignOrder.Columns.Add(Me.colValidThruYear)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_Address1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_Address2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_City)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_State)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_Zip)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCC_Phone)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCheckNumber)
        Me.dgAdCampaignOrder.Columns.Add(Me.colInvoiceNum)
        Me.dgAdCampaignOrder.Columns.Add(Me.colClientProfileID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colProfileID2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colComments)
        Me.dgAdCampaignOrder.Columns.Add(Me.colTax)
        Me.dgAdCampaignOrder.Columns.Add(Me.colInitialPayment)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOrderDate)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOrderDetailID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOrderID1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colDescr3)
        Me.dgAdCampaignOrder.Columns.Add(Me.colItemNum1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCategory)
        Me.dgAdCampaignOrder.Columns.Add(Me.colQuantity1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colRate1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colLineItemID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAdCampaignItemID1)
        Me.dgAdCampaignOrder.Columns.Add(Me.colSoldByName)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAmount)
        Me.dgAdCampaignOrder.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgAdCampaignOrder.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgAdCampaignOrder.Columns.Add(Me.colBillingCycle)
        Me.dgAdCampaignOrder.Columns.Add(Me.colItemName)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCompleted)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCompletedByName)
        Me.dgAdCampaignOrder.Columns.Add(Me.colDateCompleted)
        Me.dgAdCampaignOrder.Columns.Add(Me.colBannerID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colListingID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCompletedBy)
        Me.dgAdCampaignOrder.Columns.Add(Me.colBillingID)
        Me.dgAdCampaignOrder.Columns.Add(Me.colURL)
        Me.dgAdCampaignOrder.Columns.Add(Me.colSalesID2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAmountInvoiced2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colAmountPaid2)
        Me.dgAdCampaignOrder.Columns.Add(Me.colComp)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCompReason)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOverride_AmountInvoiced)
        Me.dgAdCampaignOrder.Columns.Add(Me.colOverride_AmountPaid)
        Me.dgAdCampaignOrder.Columns.Add(Me.colCancelled)
        Me.dgAdCampaignOrder.Columns.Add(Me.colDateCancelled)
        Me.dgAdCampaignOrder.DataRowTemplate = Me.dataRowTemplate4
        Me.dgAdCampaignOrder.DataSource = Me.AdCampaignOrderBindingSource
        Me.dgAdCampaignOrder.FixedHeaderRows.Add(Me.GroupByRow4)
        Me.dgAdCampaignOrder.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgAdCampaignOrder.Location = New System.Drawing.Point(6, 52)
        Me.dgAdCampaignOrder.Name = "dgAdCampaignOrder"
        Me.dgAdCampaignOrder.ReadOnly = True
        Me.dgAdCampaignOrder.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAdCampaignOrder.Size = New System.Drawing.Size(765, 472)
        Me.dgAdCampaignOrder.TabIndex = 3
        '
        'colReportName2
        '
        Me.colReportName2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReportName2.Title = "Report Name"
        Me.colReportName2.VisibleIndex = 9
        Me.colReportName2.Width = 234
        Me.colReportName2.Initialize("ReportName")
        '
        'colCampaign
        '
        Me.colCampaign.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCampaign.Title = "Campaign"
        Me.colCampaign.VisibleIndex = 10
        Me.colCampaign.Width = 244
        Me.colCampaign.Initialize("Campaign")
        '
        'colCampaignItem
        '
        Me.colCampaignItem.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCampaignItem.Title = "Campaign Item"
        Me.colCampaignItem.VisibleIndex = 3
        Me.colCampaignItem.Width = 209
        Me.colCampaignItem.Initialize("CampaignItem")
        '
        'colOrderID
        '
        Me.colOrderID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrderID.Title = "OrderID"
        Me.colOrderID.VisibleIndex = 11
        Me.colOrderID.Initialize("OrderID")
        '
        'colAdCampaignID2
        '
        Me.colAdCampaignID2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAdCampaignID2.Title = "AdCampaignID"
        Me.colAdCampaignID2.VisibleIndex = 12
        Me.colAdCampaignID2.Initialize("AdCampaignID")
        '
        'colSoldBy
        '
        Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.VisibleIndex = 13
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colOrgName
        '
        Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgName.Title = "Org Name"
        Me.colOrgName.VisibleIndex = 14
        Me.colOrgName.Width = 202
        Me.colOrgName.Initialize("OrgName")
        '
        'colBusinessCategory
        '
        Me.colBusinessCategory.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBusinessCategory.Title = "Business Category"
        Me.colBusinessCategory.VisibleIndex = 15
        Me.colBusinessCategory.Width = 276
        Me.colBusinessCategory.Initialize("BusinessCategory")
        '
        'colContactPerson
        '
        Me.colContactPerson.SortDirection = Xceed.Grid.SortDirection.None
        Me.colContactPerson.Title = "Contact Person"
        Me.colContactPerson.VisibleIndex = 16
        Me.colContactPerson.Width = 243
        Me.colContactPerson.Initialize("ContactPerson")
        '
        'colTitle
        '
        Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 17
        Me.colTitle.Width = 199
        Me.colTitle.Initialize("Title")
        '
        'colAddress1
        '
        Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 18
        Me.colAddress1.Width = 202
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 19
        Me.colAddress2.Width = 200
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 20
        Me.colCity.Width = 168
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState.Title = "State"
        Me.colState.VisibleIndex = 21
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip.Title = "Zip"
        Me.colZip.VisibleIndex = 22
        Me.colZip.Initialize("Zip")
        '
        'colPhone
        '
        Me.colPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhone.Title = "Phone"
        Me.colPhone.VisibleIndex = 23
        Me.colPhone.Width = 142
        Me.colPhone.Initialize("Phone")
        '
        'colFax
        '
        Me.colFax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFax.Title = "Fax"
        Me.colFax.VisibleIndex = 24
        Me.colFax.Width = 134
        Me.colFax.Initialize("Fax")
        '
        'colMobile
        '
        Me.colMobile.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMobile.Title = "Mobile"
        Me.colMobile.VisibleIndex = 25
        Me.colMobile.Width = 133
        Me.colMobile.Initialize("Mobile")
        '
        'colEmail2
        '
        Me.colEmail2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail2.Title = "Email"
        Me.colEmail2.VisibleIndex = 26
        Me.colEmail2.Width = 177
        Me.colEmail2.Initialize("Email")
        '
        'colWebsite2
        '
        Me.colWebsite2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWebsite2.Title = "Website"
        Me.colWebsite2.VisibleIndex = 27
        Me.colWebsite2.Width = 170
        Me.colWebsite2.Initialize("Website")
        '
        'colPaymentType
        '
        Me.colPaymentType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPaymentType.Title = "PaymentType"
        Me.colPaymentType.VisibleIndex = 28
        Me.colPaymentType.Width = 134
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colCardType
        '
        Me.colCardType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCardType.Title = "Card Type"
        Me.colCardType.VisibleIndex = 29
        Me.colCardType.Width = 191
        Me.colCardType.Initialize("CardType")
        '
        'colCardNumber
        '
        Me.colCardNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCardNumber.Title = "Card Number"
        Me.colCardNumber.VisibleIndex = 30
        Me.colCardNumber.Width = 201
        Me.colCardNumber.Initialize("CardNumber")
        '
        'colNameOnCard
        '
        Me.colNameOnCard.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNameOnCard.Title = "Name On Card"
        Me.colNameOnCard.VisibleIndex = 31
        Me.colNameOnCard.Width = 201
        Me.colNameOnCard.Initialize("NameOnCard")
        '
        'colPIN
        '
        Me.colPIN.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPIN.Title = "PIN"
        Me.colPIN.VisibleIndex = 32
        Me.colPIN.Initialize("PIN")
        '
        'colValidThruMonth
        '
        Me.colValidThruMonth.SortDirection = Xceed.Grid.SortDirection.None
        Me.colValidThruMonth.Title = "Valid Thru Month"
        Me.colValidThruMonth.VisibleIndex = 33
        Me.colValidThruMonth.Width = 183
        Me.colValidThruMonth.Initialize("ValidThruMonth")
        '
        'colValidThruYear
        '
        Me.colValidThruYear.SortDirection = Xceed.Grid.SortDirection.None
        Me.colValidThruYear.Title = "Valid Thru Year"
        Me.colValidThruYear.VisibleIndex = 34
        Me.colValidThruYear.Width = 154
        Me.colValidThruYear.Initialize("ValidThruYear")
        '
        'colCC_Address1
        '
        Me.colCC_Address1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_Address1.Title = "CC_Address1"
        Me.colCC_Address1.VisibleIndex = 35
        Me.colCC_Address1.Width = 166
        Me.colCC_Address1.Initialize("CC_Address1")
        '
        'colCC_Address2
        '
        Me.colCC_Address2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_Address2.Title = "CC_Address2"
        Me.colCC_Address2.VisibleIndex = 36
        Me.colCC_Address2.Width = 168
        Me.colCC_Address2.Initialize("CC_Address2")
        '
        'colCC_City
        '
        Me.colCC_City.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_City.Title = "CC_City"
        Me.colCC_City.VisibleIndex = 37
        Me.colCC_City.Width = 162
        Me.colCC_City.Initialize("CC_City")
        '
        'colCC_State
        '
        Me.colCC_State.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_State.Title = "CC_State"
        Me.colCC_State.VisibleIndex = 38
        Me.colCC_State.Initialize("CC_State")
        '
        'colCC_Zip
        '
        Me.colCC_Zip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_Zip.Title = "CC_Zip"
        Me.colCC_Zip.VisibleIndex = 39
        Me.colCC_Zip.Initialize("CC_Zip")
        '
        'colCC_Phone
        '
        Me.colCC_Phone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_Phone.Title = "CC_Phone"
        Me.colCC_Phone.VisibleIndex = 40
        Me.colCC_Phone.Width = 142
        Me.colCC_Phone.Initialize("CC_Phone")
        '
        'colCheckNumber
        '
        Me.colCheckNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCheckNumber.Title = "Check Number"
        Me.colCheckNumber.VisibleIndex = 41
        Me.colCheckNumber.Width = 132
        Me.colCheckNumber.Initialize("CheckNumber")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.VisibleIndex = 42
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colClientProfileID
        '
        Me.colClientProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colClientProfileID.Title = "ClientProfileID"
        Me.colClientProfileID.VisibleIndex = 43
        Me.colClientProfileID.Initialize("ClientProfileID")
        '
        'colProfileID2
        '
        Me.colProfileID2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID2.Title = "ProfileID"
        Me.colProfileID2.VisibleIndex = 44
        Me.colProfileID2.Initialize("ProfileID")
        '
        'colComments
        '
        Me.colComments.SortDirection = Xceed.Grid.SortDirection.None
        Me.colComments.Title = "Comments"
        Me.colComments.VisibleIndex = 45
        Me.colComments.Width = 262
        Me.colComments.Initialize("Comments")
        '
        'colTax
        '
        Me.colTax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTax.Title = "Tax"
        Me.colTax.VisibleIndex = 46
        Me.colTax.Initialize("Tax")
        '
        'colInitialPayment
        '
        Me.colInitialPayment.FormatSpecifier = "c"
        Me.colInitialPayment.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInitialPayment.Title = "Initial Payment (Entire Order)"
        Me.colInitialPayment.VisibleIndex = 47
        Me.colInitialPayment.Width = 183
        Me.colInitialPayment.Initialize("InitialPayment")
        '
        'colOrderDate
        '
        Me.colOrderDate.FormatSpecifier = "d"
        Me.colOrderDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrderDate.Title = "Order Date"
        Me.colOrderDate.VisibleIndex = 0
        Me.colOrderDate.Initialize("OrderDate")
        '
        'colOrderDetailID
        '
        Me.colOrderDetailID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrderDetailID.Title = "OrderDetailID"
        Me.colOrderDetailID.VisibleIndex = 48
        Me.colOrderDetailID.Initialize("OrderDetailID")
        '
        'colOrderID1
        '
        Me.colOrderID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrderID1.Title = "OrderID1"
        Me.colOrderID1.Visible = False
        Me.colOrderID1.VisibleIndex = 49
        Me.colOrderID1.Initialize("OrderID1")
        '
        'colDescr3
        '
        Me.colDescr3.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr3.Title = "Description"
        Me.colDescr3.VisibleIndex = 50
        Me.colDescr3.Width = 324
        Me.colDescr3.Initialize("Descr")
        '
        'colItemNum1
        '
        Me.colItemNum1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemNum1.Title = "ItemNum"
        Me.colItemNum1.VisibleIndex = 51
        Me.colItemNum1.Initialize("ItemNum")
        '
        'colCategory
        '
        Me.colCategory.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCategory.Title = "Category"
        Me.colCategory.VisibleIndex = 52
        Me.colCategory.Width = 208
        Me.colCategory.Initialize("Category")
        '
        'colQuantity1
        '
        Me.colQuantity1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantity1.Title = "Quantity"
        Me.colQuantity1.VisibleIndex = 53
        Me.colQuantity1.Initialize("Quantity")
        '
        'colRate1
        '
        Me.colRate1.FormatSpecifier = "c"
        Me.colRate1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRate1.Title = "Rate"
        Me.colRate1.VisibleIndex = 54
        Me.colRate1.Initialize("Rate")
        '
        'colLineItemID
        '
        Me.colLineItemID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLineItemID.Title = "LineItemID"
        Me.colLineItemID.VisibleIndex = 55
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colAdCampaignItemID1
        '
        Me.colAdCampaignItemID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAdCampaignItemID1.Title = "AdCampaignItemID"
        Me.colAdCampaignItemID1.VisibleIndex = 56
        Me.colAdCampaignItemID1.Width = 174
        Me.colAdCampaignItemID1.Initialize("AdCampaignItemID")
        '
        'colSoldByName
        '
        Me.colSoldByName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldByName.Title = "Sold By Name"
        Me.colSoldByName.VisibleIndex = 57
        Me.colSoldByName.Width = 224
        Me.colSoldByName.Initialize("SoldByName")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 4
        Me.colAmount.Width = 131
        Me.colAmount.Initialize("Amount")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 58
        Me.colServicePeriod_StartPeriod.Width = 174
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 59
        Me.colServicePeriod_EndPeriod.Width = 170
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colBillingCycle
        '
        Me.colBillingCycle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillingCycle.Title = "Billing Cycle"
        Me.colBillingCycle.VisibleIndex = 60
        Me.colBillingCycle.Width = 164
        Me.colBillingCycle.Initialize("BillingCycle")
        '
        'colItemName
        '
        Me.colItemName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemName.Title = "ItemName"
        Me.colItemName.VisibleIndex = 61
        Me.colItemName.Width = 182
        Me.colItemName.Initialize("ItemName")
        '
        'colCompleted
        '
        Me.colCompleted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCompleted.Title = "Completed"
        Me.colCompleted.VisibleIndex = 1
        Me.colCompleted.Initialize("Completed")
        '
        'colCompletedByName
        '
        Me.colCompletedByName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCompletedByName.Title = "Completed By Name"
        Me.colCompletedByName.VisibleIndex = 62
        Me.colCompletedByName.Width = 189
        Me.colCompletedByName.Initialize("CompletedByName")
        '
        'colDateCompleted
        '
        Me.colDateCompleted.FormatSpecifier = "d"
        Me.colDateCompleted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCompleted.Title = "Date Completed"
        Me.colDateCompleted.VisibleIndex = 2
        Me.colDateCompleted.Width = 108
        Me.colDateCompleted.Initialize("DateCompleted")
        '
        'colBannerID
        '
        Me.colBannerID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBannerID.Title = "BannerID"
        Me.colBannerID.VisibleIndex = 63
        Me.colBannerID.Initialize("BannerID")
        '
        'colListingID
        '
        Me.colListingID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colListingID.Title = "ListingID"
        Me.colListingID.VisibleIndex = 64
        Me.colListingID.Initialize("ListingID")
        '
        'colCompletedBy
        '
        Me.colCompletedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCompletedBy.Title = "CompletedBy"
        Me.colCompletedBy.Visible = False
        Me.colCompletedBy.VisibleIndex = 65
        Me.colCompletedBy.Initialize("CompletedBy")
        '
        'colBillingID
        '
        Me.colBillingID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.VisibleIndex = 66
        Me.colBillingID.Initialize("BillingID")
        '
        'colURL
        '
        Me.colURL.SortDirection = Xceed.Grid.SortDirection.None
        Me.colURL.Title = "URL"
        Me.colURL.VisibleIndex = 67
        Me.colURL.Width = 521
        Me.colURL.Initialize("URL")
        '
        'colSalesID2
        '
        Me.colSalesID2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSalesID2.Title = "SalesID"
        Me.colSalesID2.VisibleIndex = 68
        Me.colSalesID2.Initialize("SalesID")
        '
        'colAmountInvoiced2
        '
        Me.colAmountInvoiced2.FormatSpecifier = "c"
        Me.colAmountInvoiced2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountInvoiced2.Title = "Amount Invoiced"
        Me.colAmountInvoiced2.VisibleIndex = 5
        Me.colAmountInvoiced2.Width = 140
        Me.colAmountInvoiced2.Initialize("AmountInvoiced")
        '
        'colAmountPaid2
        '
        Me.colAmountPaid2.FormatSpecifier = "c"
        Me.colAmountPaid2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountPaid2.Title = "Amount Paid"
        Me.colAmountPaid2.VisibleIndex = 6
        Me.colAmountPaid2.Width = 140
        Me.colAmountPaid2.Initialize("AmountPaid")
        '
        'colComp
        '
        Me.colComp.Title = "Comp"
        Me.colComp.VisibleIndex = 69
        Me.colComp.Initialize("Comp")
        '
        'colCompReason
        '
        Me.colCompReason.Title = "Comp Reason"
        Me.colCompReason.VisibleIndex = 70
        Me.colCompReason.Width = 361
        Me.colCompReason.Initialize("CompReason")
        '
        'colOverride_AmountInvoiced
        '
        Me.colOverride_AmountInvoiced.FormatSpecifier = "c"
        Me.colOverride_AmountInvoiced.Title = "Amount Invoiced (Override)"
        Me.colOverride_AmountInvoiced.VisibleIndex = 7
        Me.colOverride_AmountInvoiced.Width = 188
        Me.colOverride_AmountInvoiced.Initialize("Override_AmountInvoiced")
        '
        'colOverride_AmountPaid
        '
        Me.colOverride_AmountPaid.FormatSpecifier = "c"
        Me.colOverride_AmountPaid.Title = "Amount Paid (Override)"
        Me.colOverride_AmountPaid.VisibleIndex = 8
        Me.colOverride_AmountPaid.Width = 197
        Me.colOverride_AmountPaid.Initialize("Override_AmountPaid")
        '
        'colCancelled
        '
        Me.colCancelled.Title = "Cancelled"
        Me.colCancelled.VisibleIndex = 71
        Me.colCancelled.Initialize("Cancelled")
        '
        'colDateCancelled
        '
        Me.colDateCancelled.Title = "Date Cancelled"
        Me.colDateCancelled.VisibleIndex = 72
        Me.colDateCancelled.Initialize("DateCancelled")
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Cancelled)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateCancelled)
        '
        'celldataRowTemplate4Cancelled
        '
        Me.celldataRowTemplate4Cancelled.Initialize("Cancelled")
        '
        'celldataRowTemplate4DateCancelled
        '
        Me.celldataRowTemplate4DateCancelled.Initialize("DateCancelled")
        '
        'AdCampaignOrderBindingSource
        '
        Me.AdCampaignOrderBindingSource.AllowNew = False
        Me.AdCampaignOrderBindingSource.DataMember = "AdCampaignOrder"
        Me.AdCampaignOrderBindingSource.DataSource = Me.DsCampaignOrders
        '
        'DsCampaignOrders
        '
        Me.DsCampaignOrders.DataSetName = "dsCampaignOrders"
        Me.DsCampaignOrders.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow4
        '
        Me.GroupByRow4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupByRow4.ReadOnly = False
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ReportName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Campaign)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CampaignItem)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4OrderID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AdCampaignID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4SoldBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4OrgName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4BusinessCategory)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ContactPerson)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Title)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Address1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Address2)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4City)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4State)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Zip)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Phone)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Fax)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Mobile)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Email)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Website)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4PaymentType)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CardType)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CardNumber)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4NameOnCard)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4PIN)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ValidThruMonth)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ValidThruYear)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_Address1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_Address2)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_City)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_State)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_Zip)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_Phone)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CheckNumber)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4InvoiceNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ClientProfileID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ProfileID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Comments)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Tax)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4InitialPayment)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4OrderDate)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4OrderDetailID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4OrderID1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Descr)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ItemNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Category)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Quantity)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Rate)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4LineItemID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AdCampaignItemID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4SoldByName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Amount)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ServicePeriod_StartPeriod)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ServicePeriod_EndPeriod)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4BillingCycle)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ItemName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Completed)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CompletedByName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateCompleted)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4BannerID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ListingID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CompletedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4BillingID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4URL)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4SalesID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AmountInvoiced)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AmountPaid)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Comp)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CompReason)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Override_AmountInvoiced)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Override_AmountPaid)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Cancelled)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateCancelled)
        '
        'cellColumnManagerRow4ReportName
        '
        Me.cellColumnManagerRow4ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow4Campaign
        '
        Me.cellColumnManagerRow4Campaign.Initialize("Campaign")
        '
        'cellColumnManagerRow4CampaignItem
        '
        Me.cellColumnManagerRow4CampaignItem.Initialize("CampaignItem")
        '
        'cellColumnManagerRow4OrderID
        '
        Me.cellColumnManagerRow4OrderID.Initialize("OrderID")
        '
        'cellColumnManagerRow4AdCampaignID
        '
        Me.cellColumnManagerRow4AdCampaignID.Initialize("AdCampaignID")
        '
        'cellColumnManagerRow4SoldBy
        '
        Me.cellColumnManagerRow4SoldBy.Initialize("SoldBy")
        '
        'cellColumnManagerRow4OrgName
        '
        Me.cellColumnManagerRow4OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow4BusinessCategory
        '
        Me.cellColumnManagerRow4BusinessCategory.Initialize("BusinessCategory")
        '
        'cellColumnManagerRow4ContactPerson
        '
        Me.cellColumnManagerRow4ContactPerson.Initialize("ContactPerson")
        '
        'cellColumnManagerRow4Title
        '
        Me.cellColumnManagerRow4Title.Initialize("Title")
        '
        'cellColumnManagerRow4Address1
        '
        Me.cellColumnManagerRow4Address1.Initialize("Address1")
        '
        'cellColumnManagerRow4Address2
        '
        Me.cellColumnManagerRow4Address2.Initialize("Address2")
        '
        'cellColumnManagerRow4City
        '
        Me.cellColumnManagerRow4City.Initialize("City")
        '
        'cellColumnManagerRow4State
        '
        Me.cellColumnManagerRow4State.Initialize("State")
        '
        'cellColumnManagerRow4Zip
        '
        Me.cellColumnManagerRow4Zip.Initialize("Zip")
        '
        'cellColumnManagerRow4Phone
        '
        Me.cellColumnManagerRow4Phone.Initialize("Phone")
        '
        'cellColumnManagerRow4Fax
        '
        Me.cellColumnManagerRow4Fax.Initialize("Fax")
        '
        'cellColumnManagerRow4Mobile
        '
        Me.cellColumnManagerRow4Mobile.Initialize("Mobile")
        '
        'cellColumnManagerRow4Email
        '
        Me.cellColumnManagerRow4Email.Initialize("Email")
        '
        'cellColumnManagerRow4Website
        '
        Me.cellColumnManagerRow4Website.Initialize("Website")
        '
        'cellColumnManagerRow4PaymentType
        '
        Me.cellColumnManagerRow4PaymentType.Initialize("PaymentType")
        '
        'cellColumnManagerRow4CardType
        '
        Me.cellColumnManagerRow4CardType.Initialize("CardType")
        '
        'cellColumnManagerRow4CardNumber
        '
        Me.cellColumnManagerRow4CardNumber.Initialize("CardNumber")
        '
        'cellColumnManagerRow4NameOnCard
        '
        Me.cellColumnManagerRow4NameOnCard.Initialize("NameOnCard")
        '
        'cellColumnManagerRow4PIN
        '
        Me.cellColumnManagerRow4PIN.Initialize("PIN")
        '
        'cellColumnManagerRow4ValidThruMonth
        '
        Me.cellColumnManagerRow4ValidThruMonth.Initialize("ValidThruMonth")
        '
        'cellColumnManagerRow4ValidThruYear
        '
        Me.cellColumnManagerRow4ValidThruYear.Initialize("ValidThruYear")
        '
        'cellColumnManagerRow4CC_Address1
        '
        Me.cellColumnManagerRow4CC_Address1.Initialize("CC_Address1")
        '
        'cellColumnManagerRow4CC_Address2
        '
        Me.cellColumnManagerRow4CC_Address2.Initialize("CC_Address2")
        '
        'cellColumnManagerRow4CC_City
        '
        Me.cellColumnManagerRow4CC_City.Initialize("CC_City")
        '
        'cellColumnManagerRow4CC_State
        '
        Me.cellColumnManagerRow4CC_State.Initialize("CC_State")
        '
        'cellColumnManagerRow4CC_Zip
        '
        Me.cellColumnManagerRow4CC_Zip.Initialize("CC_Zip")
        '
        'cellColumnManagerRow4CC_Phone
        '
        Me.cellColumnManagerRow4CC_Phone.Initialize("CC_Phone")
        '
        'cellColumnManagerRow4CheckNumber
        '
        Me.cellColumnManagerRow4CheckNumber.Initialize("CheckNumber")
        '
        'cellColumnManagerRow4InvoiceNum
        '
        Me.cellColumnManagerRow4InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow4ClientProfileID
        '
        Me.cellColumnManagerRow4ClientProfileID.Initialize("ClientProfileID")
        '
        'cellColumnManagerRow4ProfileID
        '
        Me.cellColumnManagerRow4ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow4Comments
        '
        Me.cellColumnManagerRow4Comments.Initialize("Comments")
        '
        'cellColumnManagerRow4Tax
        '
        Me.cellColumnManagerRow4Tax.Initialize("Tax")
        '
        'cellColumnManagerRow4InitialPayment
        '
        Me.cellColumnManagerRow4InitialPayment.Initialize("InitialPayment")
        '
        'cellColumnManagerRow4OrderDate
        '
        Me.cellColumnManagerRow4OrderDate.Initialize("OrderDate")
        '
        'cellColumnManagerRow4OrderDetailID
        '
        Me.cellColumnManagerRow4OrderDetailID.Initialize("OrderDetailID")
        '
        'cellColumnManagerRow4OrderID1
        '
        Me.cellColumnManagerRow4OrderID1.Initialize("OrderID1")
        '
        'cellColumnManagerRow4Descr
        '
        Me.cellColumnManagerRow4Descr.Initialize("Descr")
        '
        'cellColumnManagerRow4ItemNum
        '
        Me.cellColumnManagerRow4ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow4Category
        '
        Me.cellColumnManagerRow4Category.Initialize("Category")
        '
        'cellColumnManagerRow4Quantity
        '
        Me.cellColumnManagerRow4Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow4Rate
        '
        Me.cellColumnManagerRow4Rate.Initialize("Rate")
        '
        'cellColumnManagerRow4LineItemID
        '
        Me.cellColumnManagerRow4LineItemID.Initialize("LineItemID")
        '
        'cellColumnManagerRow4AdCampaignItemID
        '
        Me.cellColumnManagerRow4AdCampaignItemID.Initialize("AdCampaignItemID")
        '
        'cellColumnManagerRow4SoldByName
        '
        Me.cellColumnManagerRow4SoldByName.Initialize("SoldByName")
        '
        'cellColumnManagerRow4Amount
        '
        Me.cellColumnManagerRow4Amount.Initialize("Amount")
        '
        'cellColumnManagerRow4ServicePeriod_StartPeriod
        '
        Me.cellColumnManagerRow4ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellColumnManagerRow4ServicePeriod_EndPeriod
        '
        Me.cellColumnManagerRow4ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellColumnManagerRow4BillingCycle
        '
        Me.cellColumnManagerRow4BillingCycle.Initialize("BillingCycle")
        '
        'cellColumnManagerRow4ItemName
        '
        Me.cellColumnManagerRow4ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow4Completed
        '
        Me.cellColumnManagerRow4Completed.Initialize("Completed")
        '
        'cellColumnManagerRow4CompletedByName
        '
        Me.cellColumnManagerRow4CompletedByName.Initialize("CompletedByName")
        '
        'cellColumnManagerRow4DateCompleted
        '
        Me.cellColumnManagerRow4DateCompleted.Initialize("DateCompleted")
        '
        'cellColumnManagerRow4BannerID
        '
        Me.cellColumnManagerRow4BannerID.Initialize("BannerID")
        '
        'cellColumnManagerRow4ListingID
        '
        Me.cellColumnManagerRow4ListingID.Initialize("ListingID")
        '
        'cellColumnManagerRow4CompletedBy
        '
        Me.cellColumnManagerRow4CompletedBy.Initialize("CompletedBy")
        '
        'cellColumnManagerRow4BillingID
        '
        Me.cellColumnManagerRow4BillingID.Initialize("BillingID")
        '
        'cellColumnManagerRow4URL
        '
        Me.cellColumnManagerRow4URL.Initialize("URL")
        '
        'cellColumnManagerRow4SalesID
        '
        Me.cellColumnManagerRow4SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow4AmountInvoiced
        '
        Me.cellColumnManagerRow4AmountInvoiced.Initialize("AmountInvoiced")
        '
        'cellColumnManagerRow4AmountPaid
        '
        Me.cellColumnManagerRow4AmountPaid.Initialize("AmountPaid")
        '
        'cellColumnManagerRow4Comp
        '
        Me.cellColumnManagerRow4Comp.Initialize("Comp")
        '
        'cellColumnManagerRow4CompReason
        '
        Me.cellColumnManagerRow4CompReason.Initialize("CompReason")
        '
        'cellColumnManagerRow4Override_AmountInvoiced
        '
        Me.cellColumnManagerRow4Override_AmountInvoiced.Initialize("Override_AmountInvoiced")
        '
        'cellColumnManagerRow4Override_AmountPaid
        '
        Me.cellColumnManagerRow4Override_AmountPaid.Initialize("Override_AmountPaid")
        '
        'cellColumnManagerRow4Cancelled
        '
        Me.cellColumnManagerRow4Cancelled.Initialize("Cancelled")
        '
        'cellColumnManagerRow4DateCancelled
        '
        Me.cellColumnManagerRow4DateCancelled.Initialize("DateCancelled")
        '
        'ddOrdersFilter
        '
        Me.ddOrdersFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddOrdersFilter.FormattingEnabled = True
        Me.ddOrdersFilter.Items.AddRange(New Object() {"All orders", "Orders without a profileid", "Orders not tied to an invoiceline item", "Orders not completed", "Orders not tied to a billing record", "Orders not cancelled", "Orders with a profileid", "Orders tied to an invoice", "Orders completed", "Orders tied to a billing record", "Orders cancelled"})
        Me.ddOrdersFilter.Location = New System.Drawing.Point(6, 24)
        Me.ddOrdersFilter.Name = "ddOrdersFilter"
        Me.ddOrdersFilter.Size = New System.Drawing.Size(281, 22)
        Me.ddOrdersFilter.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Orders"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.wbCampaignSummary)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(777, 530)
        Me.TabPage4.TabIndex = 7
        Me.TabPage4.Text = "Campaign Summary"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'wbCampaignSummary
        '
        Me.wbCampaignSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbCampaignSummary.Location = New System.Drawing.Point(0, 0)
        Me.wbCampaignSummary.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbCampaignSummary.Name = "wbCampaignSummary"
        Me.wbCampaignSummary.Size = New System.Drawing.Size(777, 530)
        Me.wbCampaignSummary.TabIndex = 2
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.wbOrderForm)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(777, 530)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "Order Form"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'wbOrderForm
        '
        Me.wbOrderForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbOrderForm.Location = New System.Drawing.Point(0, 0)
        Me.wbOrderForm.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbOrderForm.Name = "wbOrderForm"
        Me.wbOrderForm.Size = New System.Drawing.Size(777, 530)
        Me.wbOrderForm.TabIndex = 3
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItemOrders, Me.ToolStripSeparator1, Me.CreateProfileToolStripMenuItem, Me.ToolStripMenuItem1, Me.CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem, Me.ToolStripSeparator2, Me.ViewProfileToolStripMenuItem, Me.AssignExistingProfileIDToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem4, Me.ToolStripSeparator7, Me.ViewInvoiceToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripSeparator4, Me.SetOrderDetailItemAsCompletedToolStripMenuItem, Me.ToolStripSeparator10, Me.DeleteOrderToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(364, 282)
        Me.ContextMenuStrip2.Text = "_"
        '
        'ExportToExcelToolStripMenuItemOrders
        '
        Me.ExportToExcelToolStripMenuItemOrders.Name = "ExportToExcelToolStripMenuItemOrders"
        Me.ExportToExcelToolStripMenuItemOrders.Size = New System.Drawing.Size(363, 22)
        Me.ExportToExcelToolStripMenuItemOrders.Text = "Export To Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(360, 6)
        '
        'CreateProfileToolStripMenuItem
        '
        Me.CreateProfileToolStripMenuItem.Name = "CreateProfileToolStripMenuItem"
        Me.CreateProfileToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.CreateProfileToolStripMenuItem.Text = "Create Profiles For Selected Orders"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(363, 22)
        Me.ToolStripMenuItem1.Text = "Create Billing Records for Selected Orders"
        Me.ToolStripMenuItem1.Visible = False
        '
        'CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem
        '
        Me.CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem.Name = "CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem"
        Me.CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.CreateInvoicesAndPaymentsForSelectedOrdersToolStripMenuItem.Text = "Create Invoices And Payments For Selected Orders"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(360, 6)
        '
        'ViewProfileToolStripMenuItem
        '
        Me.ViewProfileToolStripMenuItem.Name = "ViewProfileToolStripMenuItem"
        Me.ViewProfileToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ViewProfileToolStripMenuItem.Text = "View Profiles"
        '
        'AssignExistingProfileIDToolStripMenuItem
        '
        Me.AssignExistingProfileIDToolStripMenuItem.Name = "AssignExistingProfileIDToolStripMenuItem"
        Me.AssignExistingProfileIDToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.AssignExistingProfileIDToolStripMenuItem.Text = "Assign Existing ProfileID"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(360, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(363, 22)
        Me.ToolStripMenuItem4.Text = "Assign Existing Invoice Line Item ID"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(360, 6)
        '
        'ViewInvoiceToolStripMenuItem
        '
        Me.ViewInvoiceToolStripMenuItem.Name = "ViewInvoiceToolStripMenuItem"
        Me.ViewInvoiceToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ViewInvoiceToolStripMenuItem.Text = "View Invoices"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(363, 22)
        Me.ToolStripMenuItem3.Text = "View URLs"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(360, 6)
        '
        'SetOrderDetailItemAsCompletedToolStripMenuItem
        '
        Me.SetOrderDetailItemAsCompletedToolStripMenuItem.Name = "SetOrderDetailItemAsCompletedToolStripMenuItem"
        Me.SetOrderDetailItemAsCompletedToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.SetOrderDetailItemAsCompletedToolStripMenuItem.Text = "Update Order Detail Completed/Cancelled Information"
    End Sub
End Class
