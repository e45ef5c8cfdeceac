Partial Class frmAdCampaign
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(360, 6)
        '
        'DeleteOrderToolStripMenuItem
        '
        Me.DeleteOrderToolStripMenuItem.Name = "DeleteOrderToolStripMenuItem"
        Me.DeleteOrderToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.DeleteOrderToolStripMenuItem.Text = "Delete Order"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCampaignToolStripMenuItem, Me.EditCampaignToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem2, Me.ToolStripSeparator5, Me.ExportToExcelToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 104)
        '
        'NewCampaignToolStripMenuItem
        '
        Me.NewCampaignToolStripMenuItem.Name = "NewCampaignToolStripMenuItem"
        Me.NewCampaignToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.NewCampaignToolStripMenuItem.Text = "New Campaign"
        '
        'EditCampaignToolStripMenuItem
        '
        Me.EditCampaignToolStripMenuItem.Name = "EditCampaignToolStripMenuItem"
        Me.EditCampaignToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EditCampaignToolStripMenuItem.Text = "Edit Campaign"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(162, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem2.Text = "Delete Campaign"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(162, 6)
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Export To Excel"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem1})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(154, 26)
        '
        'ExportToExcelToolStripMenuItem1
        '
        Me.ExportToExcelToolStripMenuItem1.Name = "ExportToExcelToolStripMenuItem1"
        Me.ExportToExcelToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.ExportToExcelToolStripMenuItem1.Text = "Export To Excel"
        '
        'lnkDashBoard
        '
        Me.lnkDashBoard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkDashBoard.AutoSize = True
        Me.lnkDashBoard.Location = New System.Drawing.Point(691, 9)
        Me.lnkDashBoard.Name = "lnkDashBoard"
        Me.lnkDashBoard.Size = New System.Drawing.Size(110, 14)
        Me.lnkDashBoard.TabIndex = 135
        Me.lnkDashBoard.TabStop = True
        Me.lnkDashBoard.Text = "View Dashboard"
        Me.lnkDashBoard.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAgreementToolStripMenuItem, Me.EditAgreementToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem5, Me.ToolStripSeparator9, Me.ExportToExcelToolStripMenuItem2})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(170, 104)
        '
        'NewAgreementToolStripMenuItem
        '
        Me.NewAgreementToolStripMenuItem.Name = "NewAgreementToolStripMenuItem"
        Me.NewAgreementToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.NewAgreementToolStripMenuItem.Text = "New Agreement"
        '
        'EditAgreementToolStripMenuItem
        '
        Me.EditAgreementToolStripMenuItem.Name = "EditAgreementToolStripMenuItem"
        Me.EditAgreementToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.EditAgreementToolStripMenuItem.Text = "Edit Agreement"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(166, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(169, 22)
        Me.ToolStripMenuItem5.Text = "Delete Agreement"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(166, 6)
        '
        'ExportToExcelToolStripMenuItem2
        '
        Me.ExportToExcelToolStripMenuItem2.Name = "ExportToExcelToolStripMenuItem2"
        Me.ExportToExcelToolStripMenuItem2.Size = New System.Drawing.Size(169, 22)
        Me.ExportToExcelToolStripMenuItem2.Text = "Export To Excel"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(126, 42)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(172, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Target Amount:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(126, 14)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(172, 20)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Total Orders:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(126, 70)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(172, 20)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Location = New System.Drawing.Point(2, 26)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(799, 590)
        Me.TabControl2.TabIndex = 136
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgAgreements)
        Me.TabPage7.Controls.Add(Me.Label23)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(791, 563)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Agreements"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgAgreements
        '
        Me.dgAgreements.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAgreements.Columns.Add(Me.colAgreementID)
        Me.dgAgreements.Columns.Add(Me.colProfileID)
        Me.dgAgreements.Columns.Add(Me.colSalesID)
        Me.dgAgreements.Columns.Add(Me.colAgreementTypeID)
        Me.dgAgreements.Columns.Add(Me.colDescr)
        Me.dgAgreements.Columns.Add(Me.colNotes)
        Me.dgAgreements.Columns.Add(Me.colQuota)
        Me.dgAgreements.Columns.Add(Me.colTarget)
        Me.dgAgreements.Columns.Add(Me.colInitialInvestmentRecoup)
        Me.dgAgreements.Columns.Add(Me.colSplit_Client)
        Me.dgAgreements.Columns.Add(Me.colSplit_Seller)
        Me.dgAgreements.Columns.Add(Me.colAssignedTo)
        Me.dgAgreements.Columns.Add(Me.colStartDate)
        Me.dgAgreements.Columns.Add(Me.colEndDate)
        Me.dgAgreements.Columns.Add(Me.colClosed)
        Me.dgAgreements.Columns.Add(Me.colWorkingWithProfileID)
        Me.dgAgreements.Columns.Add(Me.colReportName)
        Me.dgAgreements.Columns.Add(Me.colWebsite)
        Me.dgAgreements.Columns.Add(Me.colEmail)
        Me.dgAgreements.Columns.Add(Me.colReportName_WorkingWith)
        Me.dgAgreements.Columns.Add(Me.colWebsite_WorkingWith)
        Me.dgAgreements.Columns.Add(Me.colEmail_WorkingWith)
        Me.dgAgreements.Columns.Add(Me.colSalesOpportunity_ItemName)
        Me.dgAgreements.Columns.Add(Me.colAssignedToName)
        Me.dgAgreements.Columns.Add(Me.colAssignedToEmail)
        Me.dgAgreements.Columns.Add(Me.colTotalOrdersAmount)
        Me.dgAgreements.Columns.Add(Me.colTotalInitialPayments)
        Me.dgAgreements.Columns.Add(Me.colAmountPaid)
        Me.dgAgreements.Columns.Add(Me.colAmountInvoiced)
        Me.dgAgreements.Columns.Add(Me.colContractDate)
        Me.dgAgreements.Columns.Add(Me.colProjectID)
        Me.dgAgreements.Columns.Add(Me.colAgreementType)
        Me.dgAgreements.Columns.Add(Me.colInvoiceMethod)
        Me.dgAgreements.Columns.Add(Me.colInvoiceMethodDescr)
        Me.dgAgreements.Columns.Add(Me.colClassID)
        Me.dgAgreements.Columns.Add(Me.colClass)
        Me.dgAgreements.Columns.Add(Me.colStatusID)
        Me.dgAgreements.Columns.Add(Me.colAdQuantityPerUnitType)
        Me.dgAgreements.DataRowTemplate = Me.dataRowTemplate1
        Me.dgAgreements.DataSource = Me.AdCampaignAgreementBindingSource
        Me.dgAgreements.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgAgreements.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgAgreements.Location = New System.Drawing.Point(3, 32)
        Me.dgAgreements.Name = "dgAgreements"
        Me.dgAgreements.ReadOnly = True
        Me.dgAgreements.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAgreements.Size = New System.Drawing.Size(780, 523)
        Me.dgAgreements.TabIndex = 2
        '
        'colAgreementID
        '
        Me.colAgreementID.Title = "AgreementID"
        Me.colAgreementID.VisibleIndex = 10
        Me.colAgreementID.Initialize("AgreementID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 11
        Me.colProfileID.Initialize("ProfileID")
        '
        'colSalesID
        '
        Me.colSalesID.Title = "SalesID"
        Me.colSalesID.VisibleIndex = 12
        Me.colSalesID.Initialize("SalesID")
        '
        'colAgreementTypeID
        '
        Me.colAgreementTypeID.Title = "AgreementTypeID"
        Me.colAgreementTypeID.Visible = False
        Me.colAgreementTypeID.VisibleIndex = 9
        Me.colAgreementTypeID.Width = 114
        Me.colAgreementTypeID.Initialize("AgreementTypeID")
        '
        'colDescr
        '
        Me.colDescr.Title = "Descr"
        Me.colDescr.Visible = False
        Me.colDescr.VisibleIndex = 13
        Me.colDescr.Initialize("Descr")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 14
        Me.colNotes.Width = 343
        Me.colNotes.Initialize("Notes")
        '
        'colQuota
        '
        Me.colQuota.FormatSpecifier = "c"
        Me.colQuota.Title = "Quota"
        Me.colQuota.VisibleIndex = 6
        Me.colQuota.Width = 125
        Me.colQuota.Initialize("Quota")
        '
        'colTarget
        '
        Me.colTarget.FormatSpecifier = "c"
        Me.colTarget.Title = "Target"
        Me.colTarget.VisibleIndex = 7
        Me.colTarget.Width = 139
        Me.colTarget.Initialize("Target")
        '
        'colInitialInvestmentRecoup
        '
        Me.colInitialInvestmentRecoup.FormatSpecifier = "c"
        Me.colInitialInvestmentRecoup.Title = "Initial Investment Recoup"
        Me.colInitialInvestmentRecoup.VisibleIndex = 8
        Me.colInitialInvestmentRecoup.Width = 206
        Me.colInitialInvestmentRecoup.Initialize("InitialInvestmentRecoup")
        '
        'colSplit_Client
        '
        Me.colSplit_Client.FormatSpecifier = "p"
        Me.colSplit_Client.Title = "Split_Client"
        Me.colSplit_Client.VisibleIndex = 15
        Me.colSplit_Client.Width = 122
        Me.colSplit_Client.Initialize("Split_Client")
        '
        'colSplit_Seller
        '
        Me.colSplit_Seller.FormatSpecifier = "p"
        Me.colSplit_Seller.Title = "Split_Seller"
        Me.colSplit_Seller.VisibleIndex = 16
        Me.colSplit_Seller.Width = 123
        Me.colSplit_Seller.Initialize("Split_Seller")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 17
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colStartDate
        '
        Me.colStartDate.FormatSpecifier = "d"
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 18
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.FormatSpecifier = "d"
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 19
        Me.colEndDate.Initialize("EndDate")
        '
        'colClosed
        '
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 20
        Me.colClosed.Initialize("Closed")
        '
        'colWorkingWithProfileID
        '
        Me.colWorkingWithProfileID.Title = "WorkingWithProfileID"
        Me.colWorkingWithProfileID.Visible = False
        Me.colWorkingWithProfileID.VisibleIndex = 21
        Me.colWorkingWithProfileID.Width = 139
        Me.colWorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'colReportName
        '
        Me.colReportName.Title = "Name"
        Me.colReportName.VisibleIndex = 0
        Me.colReportName.Width = 297
        Me.colReportName.Initialize("ReportName")
        '
        'colWebsite
        '
        Me.colWebsite.Title = "Website"
        Me.colWebsite.VisibleIndex = 22
        Me.colWebsite.Width = 202
        Me.colWebsite.Initialize("Website")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.Visible = True
        Me.colEmail.VisibleIndex = 23
        Me.colEmail.Width = 201
        Me.colEmail.Initialize("Email")
        '
        'colReportName_WorkingWith
        '
        Me.colReportName_WorkingWith.Title = "ReportName_WorkingWith"
        Me.colReportName_WorkingWith.Visible = False
        Me.colReportName_WorkingWith.VisibleIndex = 24
        Me.colReportName_WorkingWith.Width = 222
        Me.colReportName_WorkingWith.Initialize("ReportName_WorkingWith")
        '
        'colWebsite_WorkingWith
        '
        Me.colWebsite_WorkingWith.Title = "Website_WorkingWith"
        Me.colWebsite_WorkingWith.Visible = False
        Me.colWebsite_WorkingWith.VisibleIndex = 25
        Me.colWebsite_WorkingWith.Initialize("Website_WorkingWith")
        '
        'colEmail_WorkingWith
        '
        Me.colEmail_WorkingWith.Title = "Email_WorkingWith"
        Me.colEmail_WorkingWith.Visible = False
        Me.colEmail_WorkingWith.VisibleIndex = 26
        Me.colEmail_WorkingWith.Initialize("Email_WorkingWith")
        '
        'colSalesOpportunity_ItemName
        '
        Me.colSalesOpportunity_ItemName.Title = "SalesOpportunity_ItemName"
        Me.colSalesOpportunity_ItemName.VisibleIndex = 27
        Me.colSalesOpportunity_ItemName.Width = 218
        Me.colSalesOpportunity_ItemName.Initialize("SalesOpportunity_ItemName")
        '
        'colAssignedToName
        '
        Me.colAssignedToName.Title = "AssignedToName"
        Me.colAssignedToName.VisibleIndex = 28
        Me.colAssignedToName.Width = 176
        Me.colAssignedToName.Initialize("AssignedToName")
        '
        'colAssignedToEmail
        '
        Me.colAssignedToEmail.Title = "AssignedToEmail"
        Me.colAssignedToEmail.Visible = False
        Me.colAssignedToEmail.VisibleIndex = 29
        Me.colAssignedToEmail.Width = 176
        Me.colAssignedToEmail.Initialize("AssignedToEmail")
        '
        'colTotalOrdersAmount
        '
        Me.colTotalOrdersAmount.FormatSpecifier = "c"
        Me.colTotalOrdersAmount.Title = "Total Orders Amount"
        Me.colTotalOrdersAmount.VisibleIndex = 5
        Me.colTotalOrdersAmount.Width = 158
        Me.colTotalOrdersAmount.Initialize("TotalOrdersAmount")
        '
        'colTotalInitialPayments
        '
        Me.colTotalInitialPayments.Title = "TotalInitialPayments"
        Me.colTotalInitialPayments.Visible = False
        Me.colTotalInitialPayments.VisibleIndex = 30
        Me.colTotalInitialPayments.Width = 207
        Me.colTotalInitialPayments.Initialize("TotalInitialPayments")
        '
        'colAmountPaid
        '
        Me.colAmountPaid.FormatSpecifier = "c"
        Me.colAmountPaid.Title = "Amount Paid"
        Me.colAmountPaid.VisibleIndex = 3
        Me.colAmountPaid.Width = 119
        Me.colAmountPaid.Initialize("AmountPaid")
        '
        'colAmountInvoiced
        '
        Me.colAmountInvoiced.FormatSpecifier = "c"
        Me.colAmountInvoiced.Title = "Amount Invoiced"
        Me.colAmountInvoiced.VisibleIndex = 4
        Me.colAmountInvoiced.Width = 136
        Me.colAmountInvoiced.Initialize("AmountInvoiced")
        '
        'colContractDate
        '
        Me.colContractDate.FormatSpecifier = "d"
        Me.colContractDate.Title = "Contract Date"
        Me.colContractDate.VisibleIndex = 2
        Me.colContractDate.Width = 100
        Me.colContractDate.Initialize("ContractDate")
        '
        'colProjectID
        '
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.Visible = False
        Me.colProjectID.VisibleIndex = 31
        Me.colProjectID.Initialize("ProjectID")
        '
        'colAgreementType
        '
        Me.colAgreementType.Title = "Agreement Type"
        Me.colAgreementType.VisibleIndex = 1
        Me.colAgreementType.Width = 208
        Me.colAgreementType.Initialize("AgreementType")
        '
        'colInvoiceMethod
        '
        Me.colInvoiceMethod.Title = "InvoiceMethod"
        Me.colInvoiceMethod.Visible = False
        Me.colInvoiceMethod.VisibleIndex = 32
        Me.colInvoiceMethod.Initialize("InvoiceMethod")
        '
        'colInvoiceMethodDescr
        '
        Me.colInvoiceMethodDescr.Title = "Invoice Method"
        Me.colInvoiceMethodDescr.VisibleIndex = 33
        Me.colInvoiceMethodDescr.Width = 211
        Me.colInvoiceMethodDescr.Initialize("InvoiceMethodDescr")
        '
        'colClassID
        '
        Me.colClassID.Title = "ClassID"
        Me.colClassID.Visible = False
        Me.colClassID.VisibleIndex = 34
        Me.colClassID.Initialize("ClassID")
        '
        'colClass
        '
        Me.colClass.Title = "Class"
        Me.colClass.VisibleIndex = 35
        Me.colClass.Width = 278
        Me.colClass.Initialize("Class")
        '
        'colStatusID
        '
        Me.colStatusID.Title = "StatusID"
        Me.colStatusID.VisibleIndex = 36
        Me.colStatusID.Initialize("StatusID")
        '
        'colAdQuantityPerUnitType
        '
        Me.colAdQuantityPerUnitType.Title = "AdQuantityPerUnitType"
        Me.colAdQuantityPerUnitType.VisibleIndex = 37
        Me.colAdQuantityPerUnitType.Initialize("AdQuantityPerUnitType")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AgreementID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AgreementTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quota)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Target)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InitialInvestmentRecoup)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Split_Client)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Split_Seller)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Closed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkingWithProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Website)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName_WorkingWith)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Website_WorkingWith)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email_WorkingWith)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesOpportunity_ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToEmail)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TotalOrdersAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TotalInitialPayments)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AmountPaid)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AmountInvoiced)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContractDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AgreementType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceMethod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceMethodDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ClassID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Class)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StatusID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdQuantityPerUnitType)
        '
        'celldataRowTemplate1AgreementID
        '
        Me.celldataRowTemplate1AgreementID.Initialize("AgreementID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1SalesID
        '
        Me.celldataRowTemplate1SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate1AgreementTypeID
        '
        Me.celldataRowTemplate1AgreementTypeID.Initialize("AgreementTypeID")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        '
        'celldataRowTemplate1Quota
        '
        Me.celldataRowTemplate1Quota.Initialize("Quota")
        '
        'celldataRowTemplate1Target
        '
        Me.celldataRowTemplate1Target.Initialize("Target")
        '
        'celldataRowTemplate1InitialInvestmentRecoup
        '
        Me.celldataRowTemplate1InitialInvestmentRecoup.Initialize("InitialInvestmentRecoup")
        '
        'celldataRowTemplate1Split_Client
        '
        Me.celldataRowTemplate1Split_Client.Initialize("Split_Client")
        '
        'celldataRowTemplate1Split_Seller
        '
        Me.celldataRowTemplate1Split_Seller.Initialize("Split_Seller")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1StartDate
        '
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        '
        'celldataRowTemplate1EndDate
        '
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        '
        'celldataRowTemplate1Closed
        '
        Me.celldataRowTemplate1Closed.Initialize("Closed")
        '
        'celldataRowTemplate1WorkingWithProfileID
        '
        Me.celldataRowTemplate1WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1Website
        '
        Me.celldataRowTemplate1Website.Initialize("Website")
        '
        'celldataRowTemplate1Email
        '
        Me.celldataRowTemplate1Email.Initialize("Email")
        '
        'celldataRowTemplate1ReportName_WorkingWith
        '
        Me.celldataRowTemplate1ReportName_WorkingWith.Initialize("ReportName_WorkingWith")
        '
        'celldataRowTemplate1Website_WorkingWith
        '
        Me.celldataRowTemplate1Website_WorkingWith.Initialize("Website_WorkingWith")
        '
        'celldataRowTemplate1Email_WorkingWith
        '
        Me.celldataRowTemplate1Email_WorkingWith.Initialize("Email_WorkingWith")
        '
        'celldataRowTemplate1SalesOpportunity_ItemName
        '
        Me.celldataRowTemplate1SalesOpportunity_ItemName.Initialize("SalesOpportunity_ItemName")
        '
        'celldataRowTemplate1AssignedToName
        '
        Me.celldataRowTemplate1AssignedToName.Initialize("AssignedToName")
        '
        'celldataRowTemplate1AssignedToEmail
        '
        Me.celldataRowTemplate1AssignedToEmail.Initialize("AssignedToEmail")
        '
        'celldataRowTemplate1TotalOrdersAmount
        '
        Me.celldataRowTemplate1TotalOrdersAmount.Initialize("TotalOrdersAmount")
        '
        'celldataRowTemplate1TotalInitialPayments
        '
        Me.celldataRowTemplate1TotalInitialPayments.Initialize("TotalInitialPayments")
        '
        'celldataRowTemplate1AmountPaid
        '
        Me.celldataRowTemplate1AmountPaid.Initialize("AmountPaid")
        '
        'celldataRowTemplate1AmountInvoiced
        '
        Me.celldataRowTemplate1AmountInvoiced.Initialize("AmountInvoiced")
        '
        'celldataRowTemplate1ContractDate
        '
        Me.celldataRowTemplate1ContractDate.Initialize("ContractDate")
        '
        'celldataRowTemplate1ProjectID
        '
        Me.celldataRowTemplate1ProjectID.Initialize("ProjectID")
        '
        'celldataRowTemplate1AgreementType
        '
        Me.celldataRowTemplate1AgreementType.Initialize("AgreementType")
        '
        'celldataRowTemplate1InvoiceMethod
        '
        Me.celldataRowTemplate1InvoiceMethod.Initialize("InvoiceMethod")
        '
        'celldataRowTemplate1InvoiceMethodDescr
        '
        Me.celldataRowTemplate1InvoiceMethodDescr.Initialize("InvoiceMethodDescr")
        '
        'celldataRowTemplate1ClassID
        '
        Me.celldataRowTemplate1ClassID.Initialize("ClassID")
        '
        'celldataRowTemplate1Class
        '
        Me.celldataRowTemplate1Class.Initialize("Class")
        '
        'celldataRowTemplate1StatusID
        '
        Me.celldataRowTemplate1StatusID.Initialize("StatusID")
        '
        'celldataRowTemplate1AdQuantityPerUnitType
        '
        Me.celldataRowTemplate1AdQuantityPerUnitType.Initialize("AdQuantityPerUnitType")
        '
        'AdCampaignAgreementBindingSource
        '
        Me.AdCampaignAgreementBindingSource.AllowNew = False
        Me.AdCampaignAgreementBindingSource.DataMember = "AdCampaignAgreement"
        Me.AdCampaignAgreementBindingSource.DataSource = Me.DsAdCampaignAgreement
        '
        'DsAdCampaignAgreement
        '
        Me.DsAdCampaignAgreement.DataSetName = "dsAdCampaignAgreement"
        Me.DsAdCampaignAgreement.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AgreementID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AgreementTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quota)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Target)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InitialInvestmentRecoup)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Split_Client)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Split_Seller)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Closed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkingWithProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Website)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName_WorkingWith)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Website_WorkingWith)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email_WorkingWith)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesOpportunity_ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToEmail)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TotalOrdersAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TotalInitialPayments)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountPaid)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountInvoiced)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContractDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AgreementType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceMethod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceMethodDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ClassID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Class)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StatusID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdQuantityPerUnitType)
        '
        'cellColumnManagerRow1AgreementID
        '
        Me.cellColumnManagerRow1AgreementID.Initialize("AgreementID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1SalesID
        '
        Me.cellColumnManagerRow1SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow1AgreementTypeID
        '
        Me.cellColumnManagerRow1AgreementTypeID.Initialize("AgreementTypeID")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        '
        'cellColumnManagerRow1Quota
        '
        Me.cellColumnManagerRow1Quota.Initialize("Quota")
        '
        'cellColumnManagerRow1Target
        '
        Me.cellColumnManagerRow1Target.Initialize("Target")
        '
        'cellColumnManagerRow1InitialInvestmentRecoup
        '
        Me.cellColumnManagerRow1InitialInvestmentRecoup.Initialize("InitialInvestmentRecoup")
        '
        'cellColumnManagerRow1Split_Client
        '
        Me.cellColumnManagerRow1Split_Client.Initialize("Split_Client")
        '
        'cellColumnManagerRow1Split_Seller
        '
        Me.cellColumnManagerRow1Split_Seller.Initialize("Split_Seller")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1StartDate
        '
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        '
        'cellColumnManagerRow1EndDate
        '
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        '
        'cellColumnManagerRow1Closed
        '
        Me.cellColumnManagerRow1Closed.Initialize("Closed")
        '
        'cellColumnManagerRow1WorkingWithProfileID
        '
        Me.cellColumnManagerRow1WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1Website
        '
        Me.cellColumnManagerRow1Website.Initialize("Website")
        '
        'cellColumnManagerRow1Email
        '
        Me.cellColumnManagerRow1Email.Initialize("Email")
        '
        'cellColumnManagerRow1ReportName_WorkingWith
        '
        Me.cellColumnManagerRow1ReportName_WorkingWith.Initialize("ReportName_WorkingWith")
        '
        'cellColumnManagerRow1Website_WorkingWith
        '
        Me.cellColumnManagerRow1Website_WorkingWith.Initialize("Website_WorkingWith")
        '
        'cellColumnManagerRow1Email_WorkingWith
        '
        Me.cellColumnManagerRow1Email_WorkingWith.Initialize("Email_WorkingWith")
        '
        'cellColumnManagerRow1SalesOpportunity_ItemName
        '
        Me.cellColumnManagerRow1SalesOpportunity_ItemName.Initialize("SalesOpportunity_ItemName")
        '
        'cellColumnManagerRow1AssignedToName
        '
        Me.cellColumnManagerRow1AssignedToName.Initialize("AssignedToName")
        '
        'cellColumnManagerRow1AssignedToEmail
        '
        Me.cellColumnManagerRow1AssignedToEmail.Initialize("AssignedToEmail")
        '
        'cellColumnManagerRow1TotalOrdersAmount
        '
        Me.cellColumnManagerRow1TotalOrdersAmount.Initialize("TotalOrdersAmount")
        '
        'cellColumnManagerRow1TotalInitialPayments
        '
        Me.cellColumnManagerRow1TotalInitialPayments.Initialize("TotalInitialPayments")
        '
        'cellColumnManagerRow1AmountPaid
        '
        Me.cellColumnManagerRow1AmountPaid.Initialize("AmountPaid")
        '
        'cellColumnManagerRow1AmountInvoiced
        '
        Me.cellColumnManagerRow1AmountInvoiced.Initialize("AmountInvoiced")
        '
        'cellColumnManagerRow1ContractDate
        '
        Me.cellColumnManagerRow1ContractDate.Initialize("ContractDate")
        '
        'cellColumnManagerRow1ProjectID
        '
        Me.cellColumnManagerRow1ProjectID.Initialize("ProjectID")
        '
        'cellColumnManagerRow1AgreementType
        '
        Me.cellColumnManagerRow1AgreementType.Initialize("AgreementType")
        '
        'cellColumnManagerRow1InvoiceMethod
        '
        Me.cellColumnManagerRow1InvoiceMethod.Initialize("InvoiceMethod")
        '
        'cellColumnManagerRow1InvoiceMethodDescr
        '
        Me.cellColumnManagerRow1InvoiceMethodDescr.Initialize("InvoiceMethodDescr")
        '
        'cellColumnManagerRow1ClassID
        '
        Me.cellColumnManagerRow1ClassID.Initialize("ClassID")
        '
        'cellColumnManagerRow1Class
        '
        Me.cellColumnManagerRow1Class.Initialize("Class")
        '
        'cellColumnManagerRow1StatusID
        '
        Me.cellColumnManagerRow1StatusID.Initialize("StatusID")
        '
        'cellColumnManagerRow1AdQuantityPerUnitType
        '
        Me.cellColumnManagerRow1AdQuantityPerUnitType.Initialize("AdQuantityPerUnitType")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 14)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Agreements"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TabControl1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(791, 563)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Campaign Details"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.wbAgreementSummary)
        Me.TabPage11.Location = New System.Drawing.Point(4, 23)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(791, 563)
        Me.TabPage11.TabIndex = 2
        Me.TabPage11.Text = "Dashboard"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'wbAgreementSummary
        '
        Me.wbAgreementSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbAgreementSummary.Location = New System.Drawing.Point(0, 0)
        Me.wbAgreementSummary.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbAgreementSummary.Name = "wbAgreementSummary"
        Me.wbAgreementSummary.Size = New System.Drawing.Size(791, 563)
        Me.wbAgreementSummary.TabIndex = 4
        '
        'AdCampaignItemTableAdapter
        '
        Me.AdCampaignItemTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.Connection = Nothing
        Me.TableAdapterManager1.UpdateOrder = Belbenix.dsAdCampaignItemTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(181, 14)
        Me.Label26.TabIndex = 137
        Me.Label26.Text = "Ad Campaign Management"
        '
        'AdCampaignAgreementTableAdapter
        '
        Me.AdCampaignAgreementTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager2
        '
        Me.TableAdapterManager2.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager2.Connection = Nothing
        Me.TableAdapterManager2.UpdateOrder = Belbenix.dsAdCampaignAgreementTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'mnuAgreement
        '
        Me.mnuAgreement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem26, Me.MenuItem25, Me.MenuItem1, Me.MenuItem2, Me.MenuItem4, Me.MenuItem3})
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 0
        Me.MenuItem26.Text = "Refresh"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "New Agreement"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Edit Agreement"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "Delete Agreement"
        '
        'mnuOrders
        '
        Me.mnuOrders.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem7, Me.MenuItem6, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem24, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem27, Me.MenuItem28, Me.MenuItem19})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Create profiles for selected orders"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Create billing records for selected orders"
        Me.MenuItem7.Visible = False
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "Create invoices/payments for selected orders"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "View profiles"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 5
        Me.MenuItem10.Text = "Assign existing profileid"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 6
        Me.MenuItem11.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 7
        Me.MenuItem12.Text = "Assign exisiting invoice line item id"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 8
        Me.MenuItem24.Text = "Set order detail amount overrides"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 9
        Me.MenuItem13.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 10
        Me.MenuItem14.Text = "View invoices"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 11
        Me.MenuItem15.Text = "View urls"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 12
        Me.MenuItem16.Text = "-"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 13
        Me.MenuItem17.Text = "Update order detail completed/cancelled information"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 14
        Me.MenuItem18.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 15
        Me.MenuItem27.Text = "Add/View order implementation project pipeline"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 16
        Me.MenuItem28.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 17
        Me.MenuItem19.Text = "Delete order"
        '
        'mnuCampaigns
        '
        Me.mnuCampaigns.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem22, Me.MenuItem23})
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "New campaign"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 1
        Me.MenuItem21.Text = "Edit campaign"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "Delete campaign"
        '
        'lblCurrentCampaignProfile
        '
        Me.lblCurrentCampaignProfile.AutoSize = True
        Me.lblCurrentCampaignProfile.Location = New System.Drawing.Point(211, 6)
        Me.lblCurrentCampaignProfile.Name = "lblCurrentCampaignProfile"
        Me.lblCurrentCampaignProfile.Size = New System.Drawing.Size(0, 14)
        Me.lblCurrentCampaignProfile.TabIndex = 138
        '
        'AdCampaignOrderTableAdapter
        '
        Me.AdCampaignOrderTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.Connection = Nothing
        Me.TableAdapterManager.UpdateOrder = Belbenix.dsCampaignOrdersTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'cmdGenerateNonCampaigns
        '
        Me.cmdGenerateNonCampaigns.Location = New System.Drawing.Point(479, 5)
        Me.cmdGenerateNonCampaigns.Name = "cmdGenerateNonCampaigns"
        Me.cmdGenerateNonCampaigns.Size = New System.Drawing.Size(180, 23)
        Me.cmdGenerateNonCampaigns.TabIndex = 139
        Me.cmdGenerateNonCampaigns.Text = "Generate Non-Campaigns"
        Me.cmdGenerateNonCampaigns.UseVisualStyleBackColor = True
        Me.cmdGenerateNonCampaigns.Visible = False
        '
        'frmAdCampaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 617)
        Me.Controls.Add(Me.cmdGenerateNonCampaigns)
        Me.Controls.Add(Me.lblCurrentCampaignProfile)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.lnkDashBoard)
        Me.Controls.Add(Me.Label26)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmAdCampaign"
        Me.Text = "Ad Campaigns"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.dgAdCampaign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdCampaignBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAdCampaign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgAdCampaignItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdCampaignItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAdCampaignItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgAdCampaignOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdCampaignOrderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCampaignOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.dgAgreements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdCampaignAgreementBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAdCampaignAgreement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
