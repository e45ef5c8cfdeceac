Partial Class frmAdCampaign
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim AssignedToLabel As System.Windows.Forms.Label
        Dim DescrLabel As System.Windows.Forms.Label
        Dim AdCampaignTypeIDLabel As System.Windows.Forms.Label
        Dim AdCampaignIDLabel As System.Windows.Forms.Label
        Dim StartDateLabel As System.Windows.Forms.Label
        Dim EndDateLabel As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        AssignedToLabel = New System.Windows.Forms.Label()
        DescrLabel = New System.Windows.Forms.Label()
        AdCampaignTypeIDLabel = New System.Windows.Forms.Label()
        AdCampaignIDLabel = New System.Windows.Forms.Label()
        StartDateLabel = New System.Windows.Forms.Label()
        EndDateLabel = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        '
        'AssignedToLabel
        '
        AssignedToLabel.AutoSize = True
        AssignedToLabel.Location = New System.Drawing.Point(13, 210)
        AssignedToLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        AssignedToLabel.Name = "AssignedToLabel"
        AssignedToLabel.Size = New System.Drawing.Size(88, 14)
        AssignedToLabel.TabIndex = 24
        AssignedToLabel.Text = "Assigned To:"
        '
        'DescrLabel
        '
        DescrLabel.AutoSize = True
        DescrLabel.Location = New System.Drawing.Point(13, 42)
        DescrLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DescrLabel.Name = "DescrLabel"
        DescrLabel.Size = New System.Drawing.Size(82, 14)
        DescrLabel.TabIndex = 10
        DescrLabel.Text = "Description:"
        '
        'AdCampaignTypeIDLabel
        '
        AdCampaignTypeIDLabel.AutoSize = True
        AdCampaignTypeIDLabel.Location = New System.Drawing.Point(13, 154)
        AdCampaignTypeIDLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        AdCampaignTypeIDLabel.Name = "AdCampaignTypeIDLabel"
        AdCampaignTypeIDLabel.Size = New System.Drawing.Size(129, 14)
        AdCampaignTypeIDLabel.TabIndex = 8
        AdCampaignTypeIDLabel.Text = "Ad Campaign Type:"
        '
        'AdCampaignIDLabel
        '
        AdCampaignIDLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        AdCampaignIDLabel.AutoSize = True
        AdCampaignIDLabel.Location = New System.Drawing.Point(560, 9)
        AdCampaignIDLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        AdCampaignIDLabel.Name = "AdCampaignIDLabel"
        AdCampaignIDLabel.Size = New System.Drawing.Size(113, 14)
        AdCampaignIDLabel.TabIndex = 2
        AdCampaignIDLabel.Text = "Ad Campaign ID:"
        '
        'StartDateLabel
        '
        StartDateLabel.AutoSize = True
        StartDateLabel.Location = New System.Drawing.Point(13, 241)
        StartDateLabel.Name = "StartDateLabel"
        StartDateLabel.Size = New System.Drawing.Size(77, 14)
        StartDateLabel.TabIndex = 127
        StartDateLabel.Text = "Start Date:"
        '
        'EndDateLabel
        '
        EndDateLabel.AutoSize = True
        EndDateLabel.Location = New System.Drawing.Point(13, 269)
        EndDateLabel.Name = "EndDateLabel"
        EndDateLabel.Size = New System.Drawing.Size(70, 14)
        EndDateLabel.TabIndex = 128
        EndDateLabel.Text = "End Date:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(18, 44)
        Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(82, 14)
        Label5.TabIndex = 14
        Label5.Text = "Description:"
        '
        'Label7
        '
        Label7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(414, 16)
        Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(146, 14)
        Label7.TabIndex = 15
        Label7.Text = "Ad Campaign Item ID:"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(18, 184)
        Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(88, 14)
        Label10.TabIndex = 148
        Label10.Text = "Tax Flat Fee:"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(18, 156)
        Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(86, 14)
        Label11.TabIndex = 147
        Label11.Text = "Tax Percent:"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(18, 128)
        Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(41, 14)
        Label12.TabIndex = 146
        Label12.Text = "Rate:"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(18, 100)
        Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(66, 14)
        Label13.TabIndex = 145
        Label13.Text = "Quantity:"
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(313, 100)
        Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(39, 14)
        Label19.TabIndex = 156
        Label19.Text = "Sold:"
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(474, 100)
        Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(68, 14)
        Label20.TabIndex = 158
        Label20.Text = "Available:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(329, 184)
        Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(259, 14)
        Label6.TabIndex = 160
        Label6.Text = "Default Service Period Length (months):"
        '
        'Label21
        '
        Label21.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(574, 272)
        Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(99, 14)
        Label21.TabIndex = 142
        Label21.Text = "Agreement ID:"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(13, 437)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(49, 14)
        Label25.TabIndex = 144
        Label25.Text = "Notes:"
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(13, 294)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(53, 14)
        Label27.TabIndex = 146
        Label27.Text = "Status:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(13, 98)
        Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(127, 14)
        Label2.TabIndex = 176
        Label2.Text = "Ad Campaign Year:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(13, 126)
        Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(138, 14)
        Label3.TabIndex = 179
        Label3.Text = "Ad Campaign Phase:"
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAssignedTo.FormattingEnabled = True
        Me.ddAssignedTo.Location = New System.Drawing.Point(194, 207)
        Me.ddAssignedTo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(562, 22)
        Me.ddAssignedTo.TabIndex = 5
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(194, 39)
        Me.txtDescr.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ReadOnly = True
        Me.txtDescr.Size = New System.Drawing.Size(562, 22)
        Me.txtDescr.TabIndex = 0
        '
        'ddAdCampaignType
        '
        Me.ddAdCampaignType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAdCampaignType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdCampaignType.FormattingEnabled = True
        Me.ddAdCampaignType.Location = New System.Drawing.Point(194, 151)
        Me.ddAdCampaignType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddAdCampaignType.Name = "ddAdCampaignType"
        Me.ddAdCampaignType.Size = New System.Drawing.Size(562, 22)
        Me.ddAdCampaignType.TabIndex = 3
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(194, 67)
        Me.txtProfileID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(75, 22)
        Me.txtProfileID.TabIndex = 1
        Me.txtProfileID.Text = "0"
        Me.txtProfileID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdCampaignID
        '
        Me.txtAdCampaignID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdCampaignID.Location = New System.Drawing.Point(681, 6)
        Me.txtAdCampaignID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAdCampaignID.Name = "txtAdCampaignID"
        Me.txtAdCampaignID.ReadOnly = True
        Me.txtAdCampaignID.Size = New System.Drawing.Size(75, 22)
        Me.txtAdCampaignID.TabIndex = 3
        Me.txtAdCampaignID.Text = "0"
        Me.txtAdCampaignID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddSalesOpportunity
        '
        Me.ddSalesOpportunity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddSalesOpportunity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSalesOpportunity.FormattingEnabled = True
        Me.ddSalesOpportunity.Location = New System.Drawing.Point(551, 235)
        Me.ddSalesOpportunity.Name = "ddSalesOpportunity"
        Me.ddSalesOpportunity.Size = New System.Drawing.Size(30, 22)
        Me.ddSalesOpportunity.TabIndex = 2
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(272, 67)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(28, 23)
        Me.cmdProfileLookUp.TabIndex = 27
        Me.cmdProfileLookUp.Text = "..."
        Me.cmdProfileLookUp.UseVisualStyleBackColor = True
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Location = New System.Drawing.Point(355, 71)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(167, 14)
        Me.lblProfileName.TabIndex = 127
        Me.lblProfileName.Text = "NO ASSOCIATED PROFILE"
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(301, 67)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(48, 23)
        Me.cmdNone.TabIndex = 126
        Me.cmdNone.Text = "None"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 557)
        Me.TabControl1.TabIndex = 129
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.dgAdCampaign)
        Me.TabPage9.Controls.Add(Label28)
        Me.TabPage9.Controls.Add(Me.ddFilter)
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(777, 530)
        Me.TabPage9.TabIndex = 6
        Me.TabPage9.Text = "Campaigns"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'dgAdCampaign
        '
        Me.dgAdCampaign.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAdCampaign.Columns.Add(Me.colAdCampaignID)
        Me.dgAdCampaign.Columns.Add(Me.colAgreementID1)
        Me.dgAdCampaign.Columns.Add(Me.colProfileID1)
        Me.dgAdCampaign.Columns.Add(Me.colSalesID1)
        Me.dgAdCampaign.Columns.Add(Me.colAdCampaignTypeID)
        Me.dgAdCampaign.Columns.Add(Me.colDescr1)
        Me.dgAdCampaign.Columns.Add(Me.colNotes1)
        Me.dgAdCampaign.Columns.Add(Me.colQuota1)
        Me.dgAdCampaign.Columns.Add(Me.colTarget1)
        Me.dgAdCampaign.Columns.Add(Me.colInitialInvestmentRecoup1)
        Me.dgAdCampaign.Columns.Add(Me.colSplit_Client1)
        Me.dgAdCampaign.Columns.Add(Me.colSplit_Seller1)
        Me.dgAdCampaign.Columns.Add(Me.colAssignedTo1)
        Me.dgAdCampaign.Columns.Add(Me.colStartDate1)
        Me.dgAdCampaign.Columns.Add(Me.colEndDate1)
        Me.dgAdCampaign.Columns.Add(Me.colClosed1)
        Me.dgAdCampaign.Columns.Add(Me.colWorkingWithProfileID1)
        Me.dgAdCampaign.Columns.Add(Me.colReportName1)
        Me.dgAdCampaign.Columns.Add(Me.colWebsite1)
        Me.dgAdCampaign.Columns.Add(Me.colEmail1)
        Me.dgAdCampaign.Columns.Add(Me.colReportName_WorkingWith1)
        Me.dgAdCampaign.Columns.Add(Me.colWebsite_WorkingWith1)
        Me.dgAdCampaign.Columns.Add(Me.colEmail_WorkingWith1)
        Me.dgAdCampaign.Columns.Add(Me.colSalesOpportunity_ItemName1)
        Me.dgAdCampaign.Columns.Add(Me.colAssignedToName1)
        Me.dgAdCampaign.Columns.Add(Me.colAssignedToEmail1)
        Me.dgAdCampaign.Columns.Add(Me.colTotalOrdersAmount1)
        Me.dgAdCampaign.Columns.Add(Me.colTotalInitialPayments1)
        Me.dgAdCampaign.Columns.Add(Me.colAmountPaid1)
        Me.dgAdCampaign.Columns.Add(Me.colAmountInvoiced1)
        Me.dgAdCampaign.Columns.Add(Me.colStatus)
        Me.dgAdCampaign.Columns.Add(Me.colAdAgreementYear)
        Me.dgAdCampaign.Columns.Add(Me.colAdAgreementYearID)
        Me.dgAdCampaign.Columns.Add(Me.colPhase)
        Me.dgAdCampaign.Columns.Add(Me.colPhaseID)
        Me.dgAdCampaign.DataRowTemplate = Me.DataRowTemplate2
        Me.dgAdCampaign.DataSource = Me.AdCampaignBindingSource
        Me.dgAdCampaign.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgAdCampaign.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgAdCampaign.Location = New System.Drawing.Point(6, 46)
        Me.dgAdCampaign.Name = "dgAdCampaign"
        Me.dgAdCampaign.ReadOnly = True
        Me.dgAdCampaign.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAdCampaign.Size = New System.Drawing.Size(767, 481)
        Me.dgAdCampaign.TabIndex = 4
        '
        'colAdCampaignID
        '
        Me.colAdCampaignID.Title = "AdCampaignID"
        Me.colAdCampaignID.VisibleIndex = 13
        Me.colAdCampaignID.Initialize("AdCampaignID")
        '
        'colAgreementID1
        '
        Me.colAgreementID1.Title = "AgreementID"
        Me.colAgreementID1.VisibleIndex = 14
        Me.colAgreementID1.Initialize("AgreementID")
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 15
        Me.colProfileID1.Initialize("ProfileID")
        '
        'colSalesID1
        '
        Me.colSalesID1.Title = "SalesID"
        Me.colSalesID1.VisibleIndex = 16
        Me.colSalesID1.Initialize("SalesID")
        '
        'colAdCampaignTypeID
        '
        Me.colAdCampaignTypeID.Title = "AdCampaignTypeID"
        Me.colAdCampaignTypeID.Visible = False
        Me.colAdCampaignTypeID.VisibleIndex = 17
        Me.colAdCampaignTypeID.Width = 172
        Me.colAdCampaignTypeID.Initialize("AdCampaignTypeID")
        '
        'colDescr1
        '
        Me.colDescr1.Title = "Description"
        Me.colDescr1.VisibleIndex = 0
        Me.colDescr1.Width = 275
        Me.colDescr1.Initialize("Descr")
        '
        'colNotes1
        '
        Me.colNotes1.Title = "Notes"
        Me.colNotes1.VisibleIndex = 18
        Me.colNotes1.Width = 348
        Me.colNotes1.Initialize("Notes")
        '
        'colQuota1
        '
        Me.colQuota1.FormatSpecifier = "c"
        Me.colQuota1.Title = "Quota"
        Me.colQuota1.VisibleIndex = 10
        Me.colQuota1.Width = 129
        Me.colQuota1.Initialize("Quota")
        '
        'colTarget1
        '
        Me.colTarget1.FormatSpecifier = "c"
        Me.colTarget1.Title = "Target"
        Me.colTarget1.VisibleIndex = 11
        Me.colTarget1.Width = 129
        Me.colTarget1.Initialize("Target")
        '
        'colInitialInvestmentRecoup1
        '
        Me.colInitialInvestmentRecoup1.Title = "InitialInvestmentRecoup"
        Me.colInitialInvestmentRecoup1.Visible = False
        Me.colInitialInvestmentRecoup1.VisibleIndex = 19
        Me.colInitialInvestmentRecoup1.Initialize("InitialInvestmentRecoup")
        '
        'colSplit_Client1
        '
        Me.colSplit_Client1.Title = "Split_Client"
        Me.colSplit_Client1.VisibleIndex = 20
        Me.colSplit_Client1.Initialize("Split_Client")
        '
        'colSplit_Seller1
        '
        Me.colSplit_Seller1.Title = "Split_Seller"
        Me.colSplit_Seller1.VisibleIndex = 21
        Me.colSplit_Seller1.Initialize("Split_Seller")
        '
        'colAssignedTo1
        '
        Me.colAssignedTo1.Title = "AssignedTo"
        Me.colAssignedTo1.Visible = False
        Me.colAssignedTo1.VisibleIndex = 22
        Me.colAssignedTo1.Initialize("AssignedTo")
        '
        'colStartDate1
        '
        Me.colStartDate1.FormatSpecifier = "d"
        Me.colStartDate1.Title = "Start Date"
        Me.colStartDate1.VisibleIndex = 1
        Me.colStartDate1.Initialize("StartDate")
        '
        'colEndDate1
        '
        Me.colEndDate1.FormatSpecifier = "d"
        Me.colEndDate1.Title = "End Date"
        Me.colEndDate1.VisibleIndex = 2
        Me.colEndDate1.Initialize("EndDate")
        '
        'colClosed1
        '
        Me.colClosed1.Title = "Closed"
        Me.colClosed1.VisibleIndex = 23
        Me.colClosed1.Initialize("Closed")
        '
        'colWorkingWithProfileID1
        '
        Me.colWorkingWithProfileID1.Title = "WorkingWithProfileID"
        Me.colWorkingWithProfileID1.Visible = False
        Me.colWorkingWithProfileID1.VisibleIndex = 24
        Me.colWorkingWithProfileID1.Width = 163
        Me.colWorkingWithProfileID1.Initialize("WorkingWithProfileID")
        '
        'colReportName1
        '
        Me.colReportName1.Title = "Name"
        Me.colReportName1.VisibleIndex = 7
        Me.colReportName1.Width = 256
        Me.colReportName1.Initialize("ReportName")
        '
        'colWebsite1
        '
        Me.colWebsite1.Title = "Website"
        Me.colWebsite1.VisibleIndex = 25
        Me.colWebsite1.Width = 214
        Me.colWebsite1.Initialize("Website")
        '
        'colEmail1
        '
        Me.colEmail1.Title = "Email"
        Me.colEmail1.VisibleIndex = 26
        Me.colEmail1.Width = 196
        Me.colEmail1.Initialize("Email")
        '
        'colReportName_WorkingWith1
        '
        Me.colReportName_WorkingWith1.Title = "ReportName_WorkingWith"
        Me.colReportName_WorkingWith1.Visible = False
        Me.colReportName_WorkingWith1.VisibleIndex = 12
        Me.colReportName_WorkingWith1.Width = 177
        Me.colReportName_WorkingWith1.Initialize("ReportName_WorkingWith")
        '
        'colWebsite_WorkingWith1
        '
        Me.colWebsite_WorkingWith1.Title = "Website_WorkingWith"
        Me.colWebsite_WorkingWith1.Visible = False
        Me.colWebsite_WorkingWith1.VisibleIndex = 27
        Me.colWebsite_WorkingWith1.Initialize("Website_WorkingWith")
        '
        'colEmail_WorkingWith1
        '
        Me.colEmail_WorkingWith1.Title = "Email Working With"
        Me.colEmail_WorkingWith1.Visible = True
        Me.colEmail_WorkingWith1.VisibleIndex = 28
        Me.colEmail_WorkingWith1.Width = 191
        Me.colEmail_WorkingWith1.Initialize("Email_WorkingWith")
        '
        'colSalesOpportunity_ItemName1
        '
        Me.colSalesOpportunity_ItemName1.Title = "Sales Opportunity"
        Me.colSalesOpportunity_ItemName1.VisibleIndex = 9
        Me.colSalesOpportunity_ItemName1.Width = 195
        Me.colSalesOpportunity_ItemName1.Initialize("SalesOpportunity_ItemName")
        '
        'colAssignedToName1
        '
        Me.colAssignedToName1.Title = "Assigned To Name"
        Me.colAssignedToName1.VisibleIndex = 29
        Me.colAssignedToName1.Width = 205
        Me.colAssignedToName1.Initialize("AssignedToName")
        '
        'colAssignedToEmail1
        '
        Me.colAssignedToEmail1.Title = "Assigned To Email"
        Me.colAssignedToEmail1.VisibleIndex = 30
        Me.colAssignedToEmail1.Width = 173
        Me.colAssignedToEmail1.Initialize("AssignedToEmail")
        '
        'colTotalOrdersAmount1
        '
        Me.colTotalOrdersAmount1.FormatSpecifier = "c"
        Me.colTotalOrdersAmount1.Title = "Total Orders Amount"
        Me.colTotalOrdersAmount1.VisibleIndex = 8
        Me.colTotalOrdersAmount1.Width = 183
        Me.colTotalOrdersAmount1.Initialize("TotalOrdersAmount")
        '
        'colTotalInitialPayments1
        '
        Me.colTotalInitialPayments1.FormatSpecifier = "c"
        Me.colTotalInitialPayments1.Title = "Total Initial Payments"
        Me.colTotalInitialPayments1.Visible = True
        Me.colTotalInitialPayments1.VisibleIndex = 31
        Me.colTotalInitialPayments1.Width = 145
        Me.colTotalInitialPayments1.Initialize("TotalInitialPayments")
        '
        'colAmountPaid1
        '
        Me.colAmountPaid1.FormatSpecifier = "c"
        Me.colAmountPaid1.Title = "Amount Paid"
        Me.colAmountPaid1.VisibleIndex = 3
        Me.colAmountPaid1.Width = 116
        Me.colAmountPaid1.Initialize("AmountPaid")
        '
        'colAmountInvoiced1
        '
        Me.colAmountInvoiced1.FormatSpecifier = "c"
        Me.colAmountInvoiced1.Title = "Amount Invoiced"
        Me.colAmountInvoiced1.VisibleIndex = 4
        Me.colAmountInvoiced1.Width = 137
        Me.colAmountInvoiced1.Initialize("AmountInvoiced")
        '
        'colStatus
        '
        Me.colStatus.Title = "Status"
        Me.colStatus.VisibleIndex = 32
        Me.colStatus.Width = 255
        Me.colStatus.Initialize("Status")
        '
        'colAdAgreementYear
        '
        Me.colAdAgreementYear.Title = "Agreement Year"
        Me.colAdAgreementYear.VisibleIndex = 5
        Me.colAdAgreementYear.Width = 120
        Me.colAdAgreementYear.Initialize("AdAgreementYear")
        '
        'colAdAgreementYearID
        '
        Me.colAdAgreementYearID.Title = "AdAgreementYearID"
        Me.colAdAgreementYearID.Visible = False
        Me.colAdAgreementYearID.VisibleIndex = 33
        Me.colAdAgreementYearID.Width = 153
        Me.colAdAgreementYearID.Initialize("AdAgreementYearID")
        '
        'colPhase
        '
        Me.colPhase.Title = "Phase"
        Me.colPhase.VisibleIndex = 6
        Me.colPhase.Width = 157
        Me.colPhase.Initialize("Phase")
        '
        'colPhaseID
        '
        Me.colPhaseID.Title = "PhaseID"
        Me.colPhaseID.Visible = False
        Me.colPhaseID.VisibleIndex = 34
        Me.colPhaseID.Initialize("PhaseID")
        '
        'DataRowTemplate2
        '
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AdCampaignID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AgreementID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalesID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AdCampaignTypeID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Descr)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Notes)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Quota)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Target)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InitialInvestmentRecoup)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Split_Client)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Split_Seller)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignedTo)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2StartDate)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EndDate)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Closed)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2WorkingWithProfileID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReportName)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Website)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReportName_WorkingWith)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Website_WorkingWith)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email_WorkingWith)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalesOpportunity_ItemName)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignedToName)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignedToEmail)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TotalOrdersAmount)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TotalInitialPayments)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AmountPaid)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AmountInvoiced)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Status)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AdAgreementYear)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AdAgreementYearID)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Phase)
        Me.DataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PhaseID)
        '
        'celldataRowTemplate2AdCampaignID
        '
        Me.celldataRowTemplate2AdCampaignID.Initialize("AdCampaignID")
        '
        'celldataRowTemplate2AgreementID
        '
        Me.celldataRowTemplate2AgreementID.Initialize("AgreementID")
        '
        'celldataRowTemplate2ProfileID
        '
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate2SalesID
        '
        Me.celldataRowTemplate2SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate2AdCampaignTypeID
        '
        Me.celldataRowTemplate2AdCampaignTypeID.Initialize("AdCampaignTypeID")
        '
        'celldataRowTemplate2Descr
        '
        Me.celldataRowTemplate2Descr.Initialize("Descr")
        '
        'celldataRowTemplate2Notes
        '
        Me.celldataRowTemplate2Notes.Initialize("Notes")
        '
        'celldataRowTemplate2Quota
        '
        Me.celldataRowTemplate2Quota.Initialize("Quota")
        '
        'celldataRowTemplate2Target
        '
        Me.celldataRowTemplate2Target.Initialize("Target")
        '
        'celldataRowTemplate2InitialInvestmentRecoup
        '
        Me.celldataRowTemplate2InitialInvestmentRecoup.Initialize("InitialInvestmentRecoup")
        '
        'celldataRowTemplate2Split_Client
        '
        Me.celldataRowTemplate2Split_Client.Initialize("Split_Client")
        '
        'celldataRowTemplate2Split_Seller
        '
        Me.celldataRowTemplate2Split_Seller.Initialize("Split_Seller")
        '
        'celldataRowTemplate2AssignedTo
        '
        Me.celldataRowTemplate2AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate2StartDate
        '
        Me.celldataRowTemplate2StartDate.Initialize("StartDate")
        '
        'celldataRowTemplate2EndDate
        '
        Me.celldataRowTemplate2EndDate.Initialize("EndDate")
        '
        'celldataRowTemplate2Closed
        '
        Me.celldataRowTemplate2Closed.Initialize("Closed")
        '
        'celldataRowTemplate2WorkingWithProfileID
        '
        Me.celldataRowTemplate2WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'celldataRowTemplate2ReportName
        '
        Me.celldataRowTemplate2ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate2Website
        '
        Me.celldataRowTemplate2Website.Initialize("Website")
        '
        'celldataRowTemplate2Email
        '
        Me.celldataRowTemplate2Email.Initialize("Email")
        '
        'celldataRowTemplate2ReportName_WorkingWith
        '
        Me.celldataRowTemplate2ReportName_WorkingWith.Initialize("ReportName_WorkingWith")
        '
        'celldataRowTemplate2Website_WorkingWith
        '
        Me.celldataRowTemplate2Website_WorkingWith.Initialize("Website_WorkingWith")
        '
        'celldataRowTemplate2Email_WorkingWith
        '
        Me.celldataRowTemplate2Email_WorkingWith.Initialize("Email_WorkingWith")
        '
        'celldataRowTemplate2SalesOpportunity_ItemName
        '
        Me.celldataRowTemplate2SalesOpportunity_ItemName.Initialize("SalesOpportunity_ItemName")
        '
        'celldataRowTemplate2AssignedToName
        '
        Me.celldataRowTemplate2AssignedToName.Initialize("AssignedToName")
        '
        'celldataRowTemplate2AssignedToEmail
        '
        Me.celldataRowTemplate2AssignedToEmail.Initialize("AssignedToEmail")
        '
        'celldataRowTemplate2TotalOrdersAmount
        '
        Me.celldataRowTemplate2TotalOrdersAmount.Initialize("TotalOrdersAmount")
        '
        'celldataRowTemplate2TotalInitialPayments
        '
        Me.celldataRowTemplate2TotalInitialPayments.Initialize("TotalInitialPayments")
        '
        'celldataRowTemplate2AmountPaid
        '
        Me.celldataRowTemplate2AmountPaid.Initialize("AmountPaid")
        '
        'celldataRowTemplate2AmountInvoiced
        '
        Me.celldataRowTemplate2AmountInvoiced.Initialize("AmountInvoiced")
        '
        'celldataRowTemplate2Status
        '
        Me.celldataRowTemplate2Status.Initialize("Status")
        '
        'celldataRowTemplate2AdAgreementYear
        '
        Me.celldataRowTemplate2AdAgreementYear.Initialize("AdAgreementYear")
        '
        'celldataRowTemplate2AdAgreementYearID
        '
        Me.celldataRowTemplate2AdAgreementYearID.Initialize("AdAgreementYearID")
        '
        'celldataRowTemplate2Phase
        '
        Me.celldataRowTemplate2Phase.Initialize("Phase")
        '
        'celldataRowTemplate2PhaseID
        '
        Me.celldataRowTemplate2PhaseID.Initialize("PhaseID")
        '
        'AdCampaignBindingSource
        '
        Me.AdCampaignBindingSource.AllowNew = False
        Me.AdCampaignBindingSource.DataMember = "AdCampaign"
        Me.AdCampaignBindingSource.DataSource = Me.DsAdCampaign
        '
        'DsAdCampaign
        '
        Me.DsAdCampaign.DataSetName = "dsAdCampaign"
        Me.DsAdCampaign.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AdCampaignID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AgreementID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalesID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AdCampaignTypeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Notes)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Quota)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Target)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InitialInvestmentRecoup)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Split_Client)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Split_Seller)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignedTo)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2StartDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EndDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Closed)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2WorkingWithProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReportName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Website)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReportName_WorkingWith)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Website_WorkingWith)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email_WorkingWith)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalesOpportunity_ItemName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignedToName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignedToEmail)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TotalOrdersAmount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TotalInitialPayments)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AmountPaid)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AmountInvoiced)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Status)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AdAgreementYear)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AdAgreementYearID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Phase)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PhaseID)
        '
        'cellColumnManagerRow2AdCampaignID
        '
        Me.cellColumnManagerRow2AdCampaignID.Initialize("AdCampaignID")
        '
        'cellColumnManagerRow2AgreementID
        '
        Me.cellColumnManagerRow2AgreementID.Initialize("AgreementID")
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow2SalesID
        '
        Me.cellColumnManagerRow2SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow2AdCampaignTypeID
        '
        Me.cellColumnManagerRow2AdCampaignTypeID.Initialize("AdCampaignTypeID")
        '
        'cellColumnManagerRow2Descr
        '
        Me.cellColumnManagerRow2Descr.Initialize("Descr")
        '
        'cellColumnManagerRow2Notes
        '
        Me.cellColumnManagerRow2Notes.Initialize("Notes")
        '
        'cellColumnManagerRow2Quota
        '
        Me.cellColumnManagerRow2Quota.Initialize("Quota")
        '
        'cellColumnManagerRow2Target
        '
        Me.cellColumnManagerRow2Target.Initialize("Target")
        '
        'cellColumnManagerRow2InitialInvestmentRecoup
        '
        Me.cellColumnManagerRow2InitialInvestmentRecoup.Initialize("InitialInvestmentRecoup")
        '
        'cellColumnManagerRow2Split_Client
        '
        Me.cellColumnManagerRow2Split_Client.Initialize("Split_Client")
        '
        'cellColumnManagerRow2Split_Seller
        '
        Me.cellColumnManagerRow2Split_Seller.Initialize("Split_Seller")
        '
        'cellColumnManagerRow2AssignedTo
        '
        Me.cellColumnManagerRow2AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow2StartDate
        '
        Me.cellColumnManagerRow2StartDate.Initialize("StartDate")
        '
        'cellColumnManagerRow2EndDate
        '
        Me.cellColumnManagerRow2EndDate.Initialize("EndDate")
        '
        'cellColumnManagerRow2Closed
        '
        Me.cellColumnManagerRow2Closed.Initialize("Closed")
        '
        'cellColumnManagerRow2WorkingWithProfileID
        '
        Me.cellColumnManagerRow2WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'cellColumnManagerRow2ReportName
        '
        Me.cellColumnManagerRow2ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow2Website
        '
        Me.cellColumnManagerRow2Website.Initialize("Website")
        '
        'cellColumnManagerRow2Email
        '
        Me.cellColumnManagerRow2Email.Initialize("Email")
        '
        'cellColumnManagerRow2ReportName_WorkingWith
        '
        Me.cellColumnManagerRow2ReportName_WorkingWith.Initialize("ReportName_WorkingWith")
        '
        'cellColumnManagerRow2Website_WorkingWith
        '
        Me.cellColumnManagerRow2Website_WorkingWith.Initialize("Website_WorkingWith")
        '
        'cellColumnManagerRow2Email_WorkingWith
        '
        Me.cellColumnManagerRow2Email_WorkingWith.Initialize("Email_WorkingWith")
        '
        'cellColumnManagerRow2SalesOpportunity_ItemName
        '
        Me.cellColumnManagerRow2SalesOpportunity_ItemName.Initialize("SalesOpportunity_ItemName")
        '
        'cellColumnManagerRow2AssignedToName
        '
        Me.cellColumnManagerRow2AssignedToName.Initialize("AssignedToName")
        '
        'cellColumnManagerRow2AssignedToEmail
        '
        Me.cellColumnManagerRow2AssignedToEmail.Initialize("AssignedToEmail")
        '
        'cellColumnManagerRow2TotalOrdersAmount
        '
        Me.cellColumnManagerRow2TotalOrdersAmount.Initialize("TotalOrdersAmount")
        '
        'cellColumnManagerRow2TotalInitialPayments
        '
        Me.cellColumnManagerRow2TotalInitialPayments.Initialize("TotalInitialPayments")
        '
        'cellColumnManagerRow2AmountPaid
        '
        Me.cellColumnManagerRow2AmountPaid.Initialize("AmountPaid")
        '
        'cellColumnManagerRow2AmountInvoiced
        '
        Me.cellColumnManagerRow2AmountInvoiced.Initialize("AmountInvoiced")
        '
        'cellColumnManagerRow2Status
        '
        Me.cellColumnManagerRow2Status.Initialize("Status")
        '
        'cellColumnManagerRow2AdAgreementYear
        '
        Me.cellColumnManagerRow2AdAgreementYear.Initialize("AdAgreementYear")
        '
        'cellColumnManagerRow2AdAgreementYearID
        '
        Me.cellColumnManagerRow2AdAgreementYearID.Initialize("AdAgreementYearID")
        '
        'cellColumnManagerRow2Phase
        '
        Me.cellColumnManagerRow2Phase.Initialize("Phase")
        '
        'cellColumnManagerRow2PhaseID
        '
        Me.cellColumnManagerRow2PhaseID.Initialize("PhaseID")
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(3, 3)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(53, 14)
        Label28.TabIndex = 3
        Label28.Text = "Status:"
        '
        'ddFilter
        '
        Me.ddFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddFilter.FormattingEnabled = True
        Me.ddFilter.Items.AddRange(New Object() {""})
        Me.ddFilter.Location = New System.Drawing.Point(6, 18)
        Me.ddFilter.Name = "ddFilter"
        Me.ddFilter.Size = New System.Drawing.Size(281, 22)
        Me.ddFilter.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Label35)
        Me.TabPage1.Controls.Add(Label34)
        Me.TabPage1.Controls.Add(Label33)
        Me.TabPage1.Controls.Add(Label32)
        Me.TabPage1.Controls.Add(Label31)
        Me.TabPage1.Controls.Add(Label30)
        Me.TabPage1.Controls.Add(Label29)
        Me.TabPage1.Controls.Add(Label24)
        Me.TabPage1.Controls.Add(Label22)
        Me.TabPage1.Controls.Add(Label18)
        Me.TabPage1.Controls.Add(Label17)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Label9)
        Me.TabPage1.Controls.Add(Me.ddPhase)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Me.cmdDelete)
        Me.TabPage1.Controls.Add(Me.ddAgreementYear)
        Me.TabPage1.Controls.Add(Me.cmdSave)
        Me.TabPage1.Controls.Add(Label2)
        Me.TabPage1.Controls.Add(Me.cmdNew)
        Me.TabPage1.Controls.Add(Me.txtAmountPaid)
        Me.TabPage1.Controls.Add(Me.lnkWebsite)
        Me.TabPage1.Controls.Add(Me.txtAmountInvoiced)
        Me.TabPage1.Controls.Add(Me.dteEndDate)
        Me.TabPage1.Controls.Add(Me.txtSumSellerSplitAmount)
        Me.TabPage1.Controls.Add(StartDateLabel)
        Me.TabPage1.Controls.Add(Me.txtSumClientSplitAmount)
        Me.TabPage1.Controls.Add(EndDateLabel)
        Me.TabPage1.Controls.Add(Me.txtDifference)
        Me.TabPage1.Controls.Add(Me.dteStartDate)
        Me.TabPage1.Controls.Add(Me.txtTargetAmount)
        Me.TabPage1.Controls.Add(Me.chkClosed)
        Me.TabPage1.Controls.Add(Me.txtTotalOrders)
        Me.TabPage1.Controls.Add(DescrLabel)
        Me.TabPage1.Controls.Add(Me.txtSplit_Seller)
        Me.TabPage1.Controls.Add(Me.ddAssignedTo)
        Me.TabPage1.Controls.Add(Me.txtSplit_Client)
        Me.TabPage1.Controls.Add(Me.lblProfileName)
        Me.TabPage1.Controls.Add(Me.txtInitialInvestmentRecoup)
        Me.TabPage1.Controls.Add(AssignedToLabel)
        Me.TabPage1.Controls.Add(Me.txtTarget)
        Me.TabPage1.Controls.Add(Me.cmdNone)
        Me.TabPage1.Controls.Add(Me.txtQuota)
        Me.TabPage1.Controls.Add(Me.ddWorkingWith)
        Me.TabPage1.Controls.Add(Label27)
        Me.TabPage1.Controls.Add(Me.cmdProfileLookUp)
        Me.TabPage1.Controls.Add(Me.ddStatus)
        Me.TabPage1.Controls.Add(Me.lnkWorkingWith)
        Me.TabPage1.Controls.Add(Label25)
        Me.TabPage1.Controls.Add(Me.ddSalesOpportunity)
        Me.TabPage1.Controls.Add(AdCampaignIDLabel)
        Me.TabPage1.Controls.Add(Me.txtAgreementID)
        Me.TabPage1.Controls.Add(Me.txtProfileID)
        Me.TabPage1.Controls.Add(Me.txtDescr)
        Me.TabPage1.Controls.Add(Me.txtAdCampaignID)
        Me.TabPage1.Controls.Add(Me.txtNotes)
        Me.TabPage1.Controls.Add(Me.lnkProfileID)
        Me.TabPage1.Controls.Add(Label21)
        Me.TabPage1.Controls.Add(AdCampaignTypeIDLabel)
        Me.TabPage1.Controls.Add(Me.ddAdCampaignType)
        Me.TabPage1.Controls.Add(Me.lnkOrderForm)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(777, 530)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ad Campaign"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(420, 238)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(125, 14)
        Label35.TabIndex = 192
        Label35.Text = "Sales Opportunity:"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(529, 408)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(75, 14)
        Label34.TabIndex = 191
        Label34.Text = "Difference:"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(499, 380)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(105, 14)
        Label33.TabIndex = 190
        Label33.Text = "Target Amount:"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(514, 352)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(90, 14)
        Label32.TabIndex = 189
        Label32.Text = "Total Orders:"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(487, 324)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(117, 14)
        Label31.TabIndex = 188
        Label31.Text = "Amount Invoiced:"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(212, 408)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(161, 14)
        Label30.TabIndex = 187
        Label30.Text = "Sum Seller Split Amount:"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(211, 380)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(162, 14)
        Label29.TabIndex = 186
        Label29.Text = "Sum Client Split Amount:"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(282, 352)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(91, 14)
        Label24.TabIndex = 185
        Label24.Text = "Amount Paid:"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(199, 324)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(173, 14)
        Label22.TabIndex = 184
        Label22.Text = "Initial Investment Recoup:"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(39, 408)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(53, 14)
        Label18.TabIndex = 183
        Label18.Text = "Target:"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(41, 380)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(51, 14)
        Label17.TabIndex = 182
        Label17.Text = "Quota:"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(14, 352)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(78, 14)
        Label14.TabIndex = 181
        Label14.Text = "Split Seller:"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(13, 324)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(79, 14)
        Label9.TabIndex = 180
        Label9.Text = "Split Client:"
        '
        'ddPhase
        '
        Me.ddPhase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddPhase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPhase.FormattingEnabled = True
        Me.ddPhase.Location = New System.Drawing.Point(194, 123)
        Me.ddPhase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddPhase.Name = "ddPhase"
        Me.ddPhase.Size = New System.Drawing.Size(562, 22)
        Me.ddPhase.TabIndex = 178
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(178, 502)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 17
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'ddAgreementYear
        '
        Me.ddAgreementYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAgreementYear.FormattingEnabled = True
        Me.ddAgreementYear.Location = New System.Drawing.Point(194, 95)
        Me.ddAgreementYear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddAgreementYear.Name = "ddAgreementYear"
        Me.ddAgreementYear.Size = New System.Drawing.Size(155, 22)
        Me.ddAgreementYear.TabIndex = 177
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(97, 502)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 16
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Location = New System.Drawing.Point(16, 502)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 15
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'txtAmountPaid
        '
        Me.txtAmountPaid.Location = New System.Drawing.Point(379, 349)
        Me.txtAmountPaid.Name = "txtAmountPaid"
        Me.txtAmountPaid.ReadOnly = True
        Me.txtAmountPaid.Size = New System.Drawing.Size(88, 22)
        Me.txtAmountPaid.TabIndex = 175
        Me.txtAmountPaid.Text = "0"
        Me.txtAmountPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkWebsite
        '
        Me.lnkWebsite.AutoSize = True
        Me.lnkWebsite.Location = New System.Drawing.Point(13, 9)
        Me.lnkWebsite.Name = "lnkWebsite"
        Me.lnkWebsite.Size = New System.Drawing.Size(59, 14)
        Me.lnkWebsite.TabIndex = 134
        Me.lnkWebsite.TabStop = True
        Me.lnkWebsite.Text = "Website"
        Me.lnkWebsite.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAmountInvoiced
        '
        Me.txtAmountInvoiced.Location = New System.Drawing.Point(610, 321)
        Me.txtAmountInvoiced.Name = "txtAmountInvoiced"
        Me.txtAmountInvoiced.ReadOnly = True
        Me.txtAmountInvoiced.Size = New System.Drawing.Size(88, 22)
        Me.txtAmountInvoiced.TabIndex = 174
        Me.txtAmountInvoiced.Text = "0"
        Me.txtAmountInvoiced.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(194, 263)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(106, 22)
        Me.dteEndDate.TabIndex = 7
        '
        'txtSumSellerSplitAmount
        '
        Me.txtSumSellerSplitAmount.Location = New System.Drawing.Point(379, 405)
        Me.txtSumSellerSplitAmount.Name = "txtSumSellerSplitAmount"
        Me.txtSumSellerSplitAmount.ReadOnly = True
        Me.txtSumSellerSplitAmount.Size = New System.Drawing.Size(88, 22)
        Me.txtSumSellerSplitAmount.TabIndex = 173
        Me.txtSumSellerSplitAmount.Text = "0"
        Me.txtSumSellerSplitAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSumClientSplitAmount
        '
        Me.txtSumClientSplitAmount.Location = New System.Drawing.Point(379, 377)
        Me.txtSumClientSplitAmount.Name = "txtSumClientSplitAmount"
        Me.txtSumClientSplitAmount.ReadOnly = True
        Me.txtSumClientSplitAmount.Size = New System.Drawing.Size(88, 22)
        Me.txtSumClientSplitAmount.TabIndex = 172
        Me.txtSumClientSplitAmount.Text = "0"
        Me.txtSumClientSplitAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDifference
        '
        Me.txtDifference.Location = New System.Drawing.Point(610, 405)
        Me.txtDifference.Name = "txtDifference"
        Me.txtDifference.ReadOnly = True
        Me.txtDifference.Size = New System.Drawing.Size(88, 22)
        Me.txtDifference.TabIndex = 171
        Me.txtDifference.Text = "0"
        Me.txtDifference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(194, 235)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(106, 22)
        Me.dteStartDate.TabIndex = 6
        '
        'txtTargetAmount
        '
        Me.txtTargetAmount.Location = New System.Drawing.Point(610, 377)
        Me.txtTargetAmount.Name = "txtTargetAmount"
        Me.txtTargetAmount.ReadOnly = True
        Me.txtTargetAmount.Size = New System.Drawing.Size(88, 22)
        Me.txtTargetAmount.TabIndex = 170
        Me.txtTargetAmount.Text = "0"
        Me.txtTargetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkClosed
        '
        Me.chkClosed.Location = New System.Drawing.Point(311, 265)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.Size = New System.Drawing.Size(104, 24)
        Me.chkClosed.TabIndex = 13
        Me.chkClosed.Text = "Completed"
        Me.chkClosed.UseVisualStyleBackColor = True
        '
        'txtTotalOrders
        '
        Me.txtTotalOrders.Location = New System.Drawing.Point(610, 349)
        Me.txtTotalOrders.Name = "txtTotalOrders"
        Me.txtTotalOrders.ReadOnly = True
        Me.txtTotalOrders.Size = New System.Drawing.Size(88, 22)
        Me.txtTotalOrders.TabIndex = 169
        Me.txtTotalOrders.Text = "0"
        Me.txtTotalOrders.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSplit_Seller
        '
        Me.txtSplit_Seller.Location = New System.Drawing.Point(99, 349)
        Me.txtSplit_Seller.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSplit_Seller.Name = "txtSplit_Seller"
        Me.txtSplit_Seller.Size = New System.Drawing.Size(88, 22)
        Me.txtSplit_Seller.TabIndex = 168
        Me.txtSplit_Seller.Text = "0"
        Me.txtSplit_Seller.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSplit_Client
        '
        Me.txtSplit_Client.Location = New System.Drawing.Point(99, 321)
        Me.txtSplit_Client.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSplit_Client.Name = "txtSplit_Client"
        Me.txtSplit_Client.Size = New System.Drawing.Size(88, 22)
        Me.txtSplit_Client.TabIndex = 167
        Me.txtSplit_Client.Text = "0"
        Me.txtSplit_Client.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInitialInvestmentRecoup
        '
        Me.txtInitialInvestmentRecoup.Location = New System.Drawing.Point(379, 321)
        Me.txtInitialInvestmentRecoup.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtInitialInvestmentRecoup.Name = "txtInitialInvestmentRecoup"
        Me.txtInitialInvestmentRecoup.Size = New System.Drawing.Size(88, 22)
        Me.txtInitialInvestmentRecoup.TabIndex = 166
        Me.txtInitialInvestmentRecoup.Text = "0"
        Me.txtInitialInvestmentRecoup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(99, 405)
        Me.txtTarget.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(88, 22)
        Me.txtTarget.TabIndex = 165
        Me.txtTarget.Text = "0"
        Me.txtTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQuota
        '
        Me.txtQuota.Location = New System.Drawing.Point(99, 377)
        Me.txtQuota.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQuota.Name = "txtQuota"
        Me.txtQuota.Size = New System.Drawing.Size(88, 22)
        Me.txtQuota.TabIndex = 164
        Me.txtQuota.Text = "0"
        Me.txtQuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddWorkingWith
        '
        Me.ddWorkingWith.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddWorkingWith.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddWorkingWith.FormattingEnabled = True
        Me.ddWorkingWith.Location = New System.Drawing.Point(194, 179)
        Me.ddWorkingWith.Name = "ddWorkingWith"
        Me.ddWorkingWith.Size = New System.Drawing.Size(562, 22)
        Me.ddWorkingWith.TabIndex = 4
        '
        'ddStatus
        '
        Me.ddStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddStatus.FormattingEnabled = True
        Me.ddStatus.Items.AddRange(New Object() {"", "Unscheduled", "Scheduled", "Completed"})
        Me.ddStatus.Location = New System.Drawing.Point(194, 291)
        Me.ddStatus.Name = "ddStatus"
        Me.ddStatus.Size = New System.Drawing.Size(180, 22)
        Me.ddStatus.TabIndex = 145
        '
        'lnkWorkingWith
        '
        Me.lnkWorkingWith.AutoSize = True
        Me.lnkWorkingWith.Location = New System.Drawing.Point(13, 182)
        Me.lnkWorkingWith.Name = "lnkWorkingWith"
        Me.lnkWorkingWith.Size = New System.Drawing.Size(97, 14)
        Me.lnkWorkingWith.TabIndex = 137
        Me.lnkWorkingWith.TabStop = True
        Me.lnkWorkingWith.Text = "Working With:"
        Me.lnkWorkingWith.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAgreementID
        '
        Me.txtAgreementID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgreementID.Location = New System.Drawing.Point(681, 269)
        Me.txtAgreementID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAgreementID.Name = "txtAgreementID"
        Me.txtAgreementID.ReadOnly = True
        Me.txtAgreementID.Size = New System.Drawing.Size(75, 22)
        Me.txtAgreementID.TabIndex = 143
        Me.txtAgreementID.Text = "0"
        Me.txtAgreementID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(16, 454)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(740, 42)
        Me.txtNotes.TabIndex = 17
        '
        'lnkProfileID
        '
        Me.lnkProfileID.AutoSize = True
        Me.lnkProfileID.Location = New System.Drawing.Point(13, 70)
        Me.lnkProfileID.Name = "lnkProfileID"
        Me.lnkProfileID.Size = New System.Drawing.Size(65, 14)
        Me.lnkProfileID.TabIndex = 140
        Me.lnkProfileID.TabStop = True
        Me.lnkProfileID.Text = "ProfileID:"
        Me.lnkProfileID.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lnkOrderForm
        '
        Me.lnkOrderForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkOrderForm.AutoSize = True
        Me.lnkOrderForm.DisabledLinkColor = System.Drawing.Color.Blue
        Me.lnkOrderForm.Location = New System.Drawing.Point(678, 241)
        Me.lnkOrderForm.Name = "lnkOrderForm"
        Me.lnkOrderForm.Size = New System.Drawing.Size(78, 14)
        Me.lnkOrderForm.TabIndex = 141
        Me.lnkOrderForm.TabStop = True
        Me.lnkOrderForm.Text = "Order Form"
        Me.lnkOrderForm.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.SplitContainer2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(777, 530)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Campaign Items"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgAdCampaignItem)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmdDeleteCampaignItem)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmdSaveCampaignItem)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmdNewCampaignItem)
        Me.SplitContainer2.Size = New System.Drawing.Size(777, 530)
        Me.SplitContainer2.SplitterDistance = 253
        Me.SplitContainer2.TabIndex = 161
        '
        'dgAdCampaignItem
        '
        Me.dgAdCampaignItem.Columns.Add(Me.colAdCampaignItemID)
        Me.dgAdCampaignItem.Columns.Add(Me.colAdCampaignID1)
        Me.dgAdCampaignItem.Columns.Add(Me.colItemNum)
        Me.dgAdCampaignItem.Columns.Add(Me.colDescr2)
        Me.dgAdCampaignItem.Columns.Add(Me.colQuantity)
        Me.dgAdCampaignItem.Columns.Add(Me.colRate)
        Me.dgAdCampaignItem.Columns.Add(Me.colTaxPercent)
        Me.dgAdCampaignItem.Columns.Add(Me.colTaxFlatFee)
        Me.dgAdCampaignItem.Columns.Add(Me.colItemsSold)
        Me.dgAdCampaignItem.Columns.Add(Me.colDefaultServicePeriodMonths)
        Me.dgAdCampaignItem.DataRowTemplate = Me.DataRowTemplate3
        Me.dgAdCampaignItem.DataSource = Me.AdCampaignItemBindingSource
        Me.dgAdCampaignItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAdCampaignItem.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgAdCampaignItem.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgAdCampaignItem.Location = New System.Drawing.Point(0, 0)
        Me.dgAdCampaignItem.Name = "dgAdCampaignItem"
        Me.dgAdCampaignItem.ReadOnly = True
        Me.dgAdCampaignItem.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAdCampaignItem.Size = New System.Drawing.Size(773, 249)
        Me.dgAdCampaignItem.TabIndex = 161
        '
        'colAdCampaignItemID
        '
        Me.colAdCampaignItemID.Title = "Ad Campaign Item ID"
        Me.colAdCampaignItemID.VisibleIndex = 8
        Me.colAdCampaignItemID.Initialize("AdCampaignItemID")
        '
        'colAdCampaignID1
        '
        Me.colAdCampaignID1.Title = "AdCampaignID"
        Me.colAdCampaignID1.Visible = False
        Me.colAdCampaignID1.VisibleIndex = 9
        Me.colAdCampaignID1.Initialize("AdCampaignID")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Item Num"
        Me.colItemNum.VisibleIndex = 4
        Me.colItemNum.Initialize("ItemNum")
        '
        'colDescr2
        '
        Me.colDescr2.Title = "Description"
        Me.colDescr2.VisibleIndex = 0
        Me.colDescr2.Width = 210
        Me.colDescr2.Initialize("Descr")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity Available"
        Me.colQuantity.VisibleIndex = 1
        Me.colQuantity.Initialize("Quantity")
        '
        'colRate
        '
        Me.colRate.FormatSpecifier = "c"
        Me.colRate.Title = "Rate"
        Me.colRate.VisibleIndex = 2
        Me.colRate.Width = 126
        Me.colRate.Initialize("Rate")
        '
        'colTaxPercent
        '
        Me.colTaxPercent.Title = "Tax Percent"
        Me.colTaxPercent.VisibleIndex = 6
        Me.colTaxPercent.Initialize("TaxPercent")
        '
        'colTaxFlatFee
        '
        Me.colTaxFlatFee.Title = "TaxFlatFee"
        Me.colTaxFlatFee.VisibleIndex = 7
        Me.colTaxFlatFee.Initialize("TaxFlatFee")
        '
        'colItemsSold
        '
        Me.colItemsSold.Title = "Items Sold"
        Me.colItemsSold.VisibleIndex = 3
        Me.colItemsSold.Width = 114
        Me.colItemsSold.Initialize("ItemsSold")
        '
        'colDefaultServicePeriodMonths
        '
        Me.colDefaultServicePeriodMonths.Title = "Default Service Period Months"
        Me.colDefaultServicePeriodMonths.VisibleIndex = 5
        Me.colDefaultServicePeriodMonths.Width = 132
        Me.colDefaultServicePeriodMonths.Initialize("DefaultServicePeriodMonths")
        '
        'DataRowTemplate3
        '
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3AdCampaignItemID)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3AdCampaignID)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ItemNum)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Descr)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Quantity)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Rate)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3TaxPercent)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3TaxFlatFee)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ItemsSold)
        Me.DataRowTemplate3.Cells.Add(Me.celldataRowTemplate3DefaultServicePeriodMonths)
        '
        'celldataRowTemplate3AdCampaignItemID
        '
        Me.celldataRowTemplate3AdCampaignItemID.Initialize("AdCampaignItemID")
        '
        'celldataRowTemplate3AdCampaignID
        '
        Me.celldataRowTemplate3AdCampaignID.Initialize("AdCampaignID")
        '
        'celldataRowTemplate3ItemNum
        '
        Me.celldataRowTemplate3ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate3Descr
        '
        Me.celldataRowTemplate3Descr.Initialize("Descr")
        '
        'celldataRowTemplate3Quantity
        '
        Me.celldataRowTemplate3Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate3Rate
        '
        Me.celldataRowTemplate3Rate.Initialize("Rate")
        '
        'celldataRowTemplate3TaxPercent
        '
        Me.celldataRowTemplate3TaxPercent.Initialize("TaxPercent")
        '
        'celldataRowTemplate3TaxFlatFee
        '
        Me.celldataRowTemplate3TaxFlatFee.Initialize("TaxFlatFee")
        '
        'celldataRowTemplate3ItemsSold
        '
        Me.celldataRowTemplate3ItemsSold.Initialize("ItemsSold")
        '
        'celldataRowTemplate3DefaultServicePeriodMonths
        '
        Me.celldataRowTemplate3DefaultServicePeriodMonths.Initialize("DefaultServicePeriodMonths")
        '
        'AdCampaignItemBindingSource
        '
        Me.AdCampaignItemBindingSource.AllowNew = False
        Me.AdCampaignItemBindingSource.DataMember = "AdCampaignItem"
        Me.AdCampaignItemBindingSource.DataSource = Me.DsAdCampaignItem
        '
        'DsAdCampaignItem
        '
        Me.DsAdCampaignItem.DataSetName = "dsAdCampaignItem"
        Me.DsAdCampaignItem.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3AdCampaignItemID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3AdCampaignID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ItemNum)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Descr)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Quantity)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Rate)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3TaxPercent)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3TaxFlatFee)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ItemsSold)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DefaultServicePeriodMonths)
        Me.ColumnManagerRow3.Height = 37
        '
        'cellColumnManagerRow3AdCampaignItemID
        '
        Me.cellColumnManagerRow3AdCampaignItemID.Initialize("AdCampaignItemID")
        '
        'cellColumnManagerRow3AdCampaignID
        '
        Me.cellColumnManagerRow3AdCampaignID.Initialize("AdCampaignID")
        '
        'cellColumnManagerRow3ItemNum
        '
        Me.cellColumnManagerRow3ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow3Descr
        '
        Me.cellColumnManagerRow3Descr.Initialize("Descr")
        '
        'cellColumnManagerRow3Quantity
        '
        Me.cellColumnManagerRow3Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow3Rate
        '
        Me.cellColumnManagerRow3Rate.Initialize("Rate")
        '
        'cellColumnManagerRow3TaxPercent
        '
        Me.cellColumnManagerRow3TaxPercent.Initialize("TaxPercent")
        '
        'cellColumnManagerRow3TaxFlatFee
        '
        Me.cellColumnManagerRow3TaxFlatFee.Initialize("TaxFlatFee")
        '
        'cellColumnManagerRow3ItemsSold
        '
        Me.cellColumnManagerRow3ItemsSold.Initialize("ItemsSold")
        '
        'cellColumnManagerRow3DefaultServicePeriodMonths
        '
        Me.cellColumnManagerRow3DefaultServicePeriodMonths.Initialize("DefaultServicePeriodMonths")
        '
        'cmdDeleteCampaignItem
        '
        Me.cmdDeleteCampaignItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteCampaignItem.Location = New System.Drawing.Point(166, 241)
        Me.cmdDeleteCampaignItem.Name = "cmdDeleteCampaignItem"
        Me.cmdDeleteCampaignItem.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteCampaignItem.TabIndex = 2
        Me.cmdDeleteCampaignItem.Text = "Delete"
        Me.cmdDeleteCampaignItem.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDefaultServicePeriodMonths)
        Me.GroupBox1.Controls.Add(Label6)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.txtAvailable)
        Me.GroupBox1.Controls.Add(Me.ddAdCampaignItemItemNum)
        Me.GroupBox1.Controls.Add(Label20)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtSold)
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemDescr)
        Me.GroupBox1.Controls.Add(Label19)
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemID)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.Controls.Add(Label13)
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemQuantity)
        Me.GroupBox1.Controls.Add(Label12)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemRate)
        Me.GroupBox1.Controls.Add(Me.txtAdCampaignItemTaxFlatfee)
        Me.GroupBox1.Controls.Add(Label11)
        Me.GroupBox1.Controls.Add(Label10)
    End Sub

End Class
