Partial Class frmPaymentBrowser
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ddAmountCompare = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddChangedBy = New System.Windows.Forms.ComboBox()
        Me.ddDateField = New System.Windows.Forms.ComboBox()
        Me.rdoPosted = New System.Windows.Forms.RadioButton()
        Me.rdoPostedOrUnposted = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rdoUnposted = New System.Windows.Forms.RadioButton()
        Me.ddSource = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkRevItemFilter = New System.Windows.Forms.CheckBox()
        Me.lstRevenueItems = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkPayTypeFilter = New System.Windows.Forms.CheckBox()
        Me.lstPaymentTypes = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lstCreditCardTypes = New System.Windows.Forms.ListBox()
        Me.chkCCOnly = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.chkARB = New System.Windows.Forms.CheckBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rdoPostingBatch = New System.Windows.Forms.RadioButton()
        Me.rdoCreationBatch = New System.Windows.Forms.RadioButton()
        Me.cmdAddBatchNumber = New System.Windows.Forms.Button()
        Me.cmdRemoveBatchNumber = New System.Windows.Forms.Button()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.lstBatchNumbers = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.dgPayments = New Xceed.Grid.GridControl()
        Me.colProfile_View_Profile_ReportName = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_PaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypes_PaymentType = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_Amount = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItems_ItemName = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_PaymentSource = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_CheckNum = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_ProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_Refno = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_Posted = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_DatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_Batch_Creation = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_Batch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_PaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_PaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_InvoiceLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_AppliedFromUnappliedPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_ApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_PaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypes_CreditCardType = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Profile_View_Profile_ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentTypes_PaymentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItems_ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_PaymentSource = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_CheckNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_Refno = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_PaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_InvoiceLineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_AppliedFromUnappliedPaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePayments_PaymentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentTypes_CreditCardType = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Profile_View_Profile_ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentTypes_PaymentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItems_ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_PaymentSource = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_CheckNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_Refno = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_PaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_InvoiceLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_AppliedFromUnappliedPaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentTypes_CreditCardType = New Xceed.Grid.ColumnManagerCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.mnuSendReceipts = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuChangePaymentType = New System.Windows.Forms.MenuItem()
        Me.mnuModifyForOptionalRevItems = New System.Windows.Forms.MenuItem()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.DsPaymentSelector21 = New Belbenix.dsPaymentSelector2()
        Me.colInvoicePayments_InvoiceNumber = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1InvoicePayments_InvoiceNumber = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1InvoicePayments_InvoiceNumber = New Xceed.Grid.DataCell()
        Me.colARB = New Xceed.Grid.DataBoundColumn()
        Me.colInvoice_InvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colInvoice_InvoiceDate = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItem_ApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePayments_ChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeader_CC_TypeOfCard = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ARB = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Invoice_InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Invoice_InvoiceDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItem_ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePayments_ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeader_CC_TypeOfCard = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ARB = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateInvoice_InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateInvoice_InvoiceDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateInvoiceLineItem_ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateInvoicePayments_ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplatePaymentHeader_CC_TypeOfCard = New Xceed.Grid.DataCell()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPaymentSelector21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(660, 203)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ddAmountCompare)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtAmount)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.ddChangedBy)
        Me.TabPage2.Controls.Add(Me.ddDateField)
        Me.TabPage2.Controls.Add(Me.rdoPosted)
        Me.TabPage2.Controls.Add(Me.rdoPostedOrUnposted)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.rdoUnposted)
        Me.TabPage2.Controls.Add(Me.ddSource)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.dteEndDate)
        Me.TabPage2.Controls.Add(Me.dteStartDate)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Size = New System.Drawing.Size(652, 176)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Common"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ddAmountCompare
        '
        Me.ddAmountCompare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAmountCompare.FormattingEnabled = True
        Me.ddAmountCompare.Items.AddRange(New Object() {"", "=", ">=", "<=", ">", "<", "<>"})
        Me.ddAmountCompare.Location = New System.Drawing.Point(219, 119)
        Me.ddAmountCompare.Name = "ddAmountCompare"
        Me.ddAmountCompare.Size = New System.Drawing.Size(54, 22)
        Me.ddAmountCompare.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(196, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Amount:"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(279, 119)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(101, 22)
        Me.txtAmount.TabIndex = 18
        Me.txtAmount.Text = "0"
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Changed By:"
        '
        'ddChangedBy
        '
        Me.ddChangedBy.FormattingEnabled = True
        Me.ddChangedBy.Items.AddRange(New Object() {"", "Web"})
        Me.ddChangedBy.Location = New System.Drawing.Point(219, 39)
        Me.ddChangedBy.Name = "ddChangedBy"
        Me.ddChangedBy.Size = New System.Drawing.Size(293, 22)
        Me.ddChangedBy.TabIndex = 16
        '
        'ddDateField
        '
        Me.ddDateField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDateField.FormattingEnabled = True
        Me.ddDateField.Items.AddRange(New Object() {"Payment Date", "Apply Date", "Invoice Date", "Line Item Apply Date", "No Date"})
        Me.ddDateField.Location = New System.Drawing.Point(9, 11)
        Me.ddDateField.Name = "ddDateField"
        Me.ddDateField.Size = New System.Drawing.Size(174, 22)
        Me.ddDateField.TabIndex = 15
        '
        'rdoPosted
        '
        Me.rdoPosted.AutoSize = True
        Me.rdoPosted.Location = New System.Drawing.Point(311, 95)
        Me.rdoPosted.Name = "rdoPosted"
        Me.rdoPosted.Size = New System.Drawing.Size(69, 18)
        Me.rdoPosted.TabIndex = 1
        Me.rdoPosted.Text = "Posted"
        Me.rdoPosted.UseVisualStyleBackColor = True
        '
        'rdoPostedOrUnposted
        '
        Me.rdoPostedOrUnposted.AutoSize = True
        Me.rdoPostedOrUnposted.Location = New System.Drawing.Point(386, 95)
        Me.rdoPostedOrUnposted.Name = "rdoPostedOrUnposted"
        Me.rdoPostedOrUnposted.Size = New System.Drawing.Size(54, 18)
        Me.rdoPostedOrUnposted.TabIndex = 2
        Me.rdoPostedOrUnposted.Text = "Both"
        Me.rdoPostedOrUnposted.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Posted Status:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Source:"
        '
        'rdoUnposted
        '
        Me.rdoUnposted.AutoSize = True
        Me.rdoUnposted.Checked = True
        Me.rdoUnposted.Location = New System.Drawing.Point(219, 95)
        Me.rdoUnposted.Name = "rdoUnposted"
        Me.rdoUnposted.Size = New System.Drawing.Size(86, 18)
        Me.rdoUnposted.TabIndex = 0
        Me.rdoUnposted.TabStop = True
        Me.rdoUnposted.Text = "Unposted"
        Me.rdoUnposted.UseVisualStyleBackColor = True
        '
        'ddSource
        '
        Me.ddSource.FormattingEnabled = True
        Me.ddSource.Items.AddRange(New Object() {"", "Web"})
        Me.ddSource.Location = New System.Drawing.Point(219, 67)
        Me.ddSource.Name = "ddSource"
        Me.ddSource.Size = New System.Drawing.Size(293, 22)
        Me.ddSource.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(335, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "through"
        '
        'dteEndDate
        '
        Me.dteEndDate.Checked = False
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(394, 11)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(118, 22)
        Me.dteEndDate.TabIndex = 8
        '
        'dteStartDate
        '
        Me.dteStartDate.Checked = False
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(219, 11)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(110, 22)
        Me.dteStartDate.TabIndex = 7
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkRevItemFilter)
        Me.TabPage3.Controls.Add(Me.lstRevenueItems)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(652, 176)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Revenue Items"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkRevItemFilter
        '
        Me.chkRevItemFilter.AutoSize = True
        Me.chkRevItemFilter.Location = New System.Drawing.Point(3, 11)
        Me.chkRevItemFilter.Name = "chkRevItemFilter"
        Me.chkRevItemFilter.Size = New System.Drawing.Size(177, 17)
        Me.chkRevItemFilter.TabIndex = 2
        Me.chkRevItemFilter.Text = "Filter by selected revenue items:"
        Me.chkRevItemFilter.UseVisualStyleBackColor = True
        '
        'lstRevenueItems
        '
        Me.lstRevenueItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstRevenueItems.Enabled = False
        Me.lstRevenueItems.FormattingEnabled = True
        Me.lstRevenueItems.ItemHeight = 14
        Me.lstRevenueItems.Location = New System.Drawing.Point(3, 35)
        Me.lstRevenueItems.Name = "lstRevenueItems"
        Me.lstRevenueItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstRevenueItems.Size = New System.Drawing.Size(646, 130)
        Me.lstRevenueItems.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkPayTypeFilter)
        Me.TabPage4.Controls.Add(Me.lstPaymentTypes)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(652, 176)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Payment Types"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkPayTypeFilter
        '
        Me.chkPayTypeFilter.AutoSize = True
        Me.chkPayTypeFilter.Location = New System.Drawing.Point(3, 10)
        Me.chkPayTypeFilter.Name = "chkPayTypeFilter"
        Me.chkPayTypeFilter.Size = New System.Drawing.Size(179, 17)
        Me.chkPayTypeFilter.TabIndex = 3
        Me.chkPayTypeFilter.Text = "Filter by selected payment types:"
        Me.chkPayTypeFilter.UseVisualStyleBackColor = True
        '
        'lstPaymentTypes
        '
        Me.lstPaymentTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPaymentTypes.Enabled = False
        Me.lstPaymentTypes.FormattingEnabled = True
        Me.lstPaymentTypes.ItemHeight = 14
        Me.lstPaymentTypes.Location = New System.Drawing.Point(3, 34)
        Me.lstPaymentTypes.Name = "lstPaymentTypes"
        Me.lstPaymentTypes.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPaymentTypes.Size = New System.Drawing.Size(646, 130)
        Me.lstPaymentTypes.TabIndex = 2
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lstCreditCardTypes)
        Me.TabPage5.Controls.Add(Me.chkCCOnly)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(652, 176)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Credit Cards"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lstCreditCardTypes
        '
        Me.lstCreditCardTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCreditCardTypes.Enabled = False
        Me.lstCreditCardTypes.FormattingEnabled = True
        Me.lstCreditCardTypes.ItemHeight = 14
        Me.lstCreditCardTypes.Items.AddRange(New Object() {"All", "Visa", "Mastercard", "Amex", "Discover"})
        Me.lstCreditCardTypes.Location = New System.Drawing.Point(3, 40)
        Me.lstCreditCardTypes.Name = "lstCreditCardTypes"
        Me.lstCreditCardTypes.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCreditCardTypes.Size = New System.Drawing.Size(646, 130)
        Me.lstCreditCardTypes.TabIndex = 24
        '
        'chkCCOnly
        '
        Me.chkCCOnly.AutoSize = True
        Me.chkCCOnly.Location = New System.Drawing.Point(3, 16)
        Me.chkCCOnly.Name = "chkCCOnly"
        Me.chkCCOnly.Size = New System.Drawing.Size(151, 17)
        Me.chkCCOnly.TabIndex = 21
        Me.chkCCOnly.Text = "Credit Card Payments Only"
        Me.chkCCOnly.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.chkARB)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(652, 176)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "ARB"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'chkARB
        '
        Me.chkARB.AutoSize = True
        Me.chkARB.Location = New System.Drawing.Point(3, 16)
        Me.chkARB.Name = "chkARB"
        Me.chkARB.Size = New System.Drawing.Size(121, 17)
        Me.chkARB.TabIndex = 22
        Me.chkARB.Text = "ARB Payments Only"
        Me.chkARB.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.rdoPostingBatch)
        Me.TabPage1.Controls.Add(Me.rdoCreationBatch)
        Me.TabPage1.Controls.Add(Me.cmdAddBatchNumber)
        Me.TabPage1.Controls.Add(Me.cmdRemoveBatchNumber)
        Me.TabPage1.Controls.Add(Me.txtBatchNumber)
        Me.TabPage1.Controls.Add(Me.lstBatchNumbers)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Size = New System.Drawing.Size(652, 176)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Batch Numbers"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(517, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 14)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Batch Type Search:"
        '
        'rdoPostingBatch
        '
        Me.rdoPostingBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPostingBatch.AutoSize = True
        Me.rdoPostingBatch.Location = New System.Drawing.Point(537, 94)
        Me.rdoPostingBatch.Name = "rdoPostingBatch"
        Me.rdoPostingBatch.Size = New System.Drawing.Size(91, 17)
        Me.rdoPostingBatch.TabIndex = 22
        Me.rdoPostingBatch.Text = "Posting Batch"
        Me.rdoPostingBatch.UseVisualStyleBackColor = True
        '
        'rdoCreationBatch
        '
        Me.rdoCreationBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoCreationBatch.AutoSize = True
        Me.rdoCreationBatch.Checked = True
        Me.rdoCreationBatch.Location = New System.Drawing.Point(540, 70)
        Me.rdoCreationBatch.Name = "rdoCreationBatch"
        Me.rdoCreationBatch.Size = New System.Drawing.Size(95, 17)
        Me.rdoCreationBatch.TabIndex = 21
        Me.rdoCreationBatch.TabStop = True
        Me.rdoCreationBatch.Text = "Creation Batch"
        Me.rdoCreationBatch.UseVisualStyleBackColor = True
        '
        'cmdAddBatchNumber
        '
        Me.cmdAddBatchNumber.Location = New System.Drawing.Point(151, 27)
        Me.cmdAddBatchNumber.Name = "cmdAddBatchNumber"
        Me.cmdAddBatchNumber.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddBatchNumber.TabIndex = 17
        Me.cmdAddBatchNumber.Text = "Add"
        '
        'cmdRemoveBatchNumber
        '
        Me.cmdRemoveBatchNumber.Location = New System.Drawing.Point(225, 27)
        Me.cmdRemoveBatchNumber.Name = "cmdRemoveBatchNumber"
        Me.cmdRemoveBatchNumber.Size = New System.Drawing.Size(70, 23)
        Me.cmdRemoveBatchNumber.TabIndex = 18
        Me.cmdRemoveBatchNumber.Text = "Remove"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(7, 27)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.Size = New System.Drawing.Size(144, 22)
        Me.txtBatchNumber.TabIndex = 16
        '
        'lstBatchNumbers
        '
        Me.lstBatchNumbers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBatchNumbers.ItemHeight = 14
        Me.lstBatchNumbers.Location = New System.Drawing.Point(7, 51)
        Me.lstBatchNumbers.Name = "lstBatchNumbers"
        Me.lstBatchNumbers.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstBatchNumbers.Size = New System.Drawing.Size(504, 116)
        Me.lstBatchNumbers.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(320, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Batch Numbers (ignores all other criteria)"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(95, 223)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(73, 24)
        Me.cmdSelect.TabIndex = 3
        Me.cmdSelect.Text = "Select"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(16, 223)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(73, 24)
        Me.cmdPreview.TabIndex = 2
        Me.cmdPreview.Text = "Preview"
        '
        'dgPayments
        '
        Me.dgPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPayments.Columns.Add(Me.colProfile_View_Profile_ReportName)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_PaymentDate)
        Me.dgPayments.Columns.Add(Me.colPaymentTypes_PaymentType)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_Amount)
        Me.dgPayments.Columns.Add(Me.colRevenueItems_ItemName)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_PaymentSource)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_CheckNum)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_ProfileID)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_Refno)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_Posted)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_DatePosted)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_Batch_Creation)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_Batch_Posting)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_PaymentID)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_PaymentHeaderID)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_InvoiceLineItemID)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_AppliedFromUnappliedPaymentID)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_ApplyDate)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_PaymentTypeID)
        Me.dgPayments.Columns.Add(Me.colPaymentTypes_CreditCardType)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_InvoiceNumber)
        Me.dgPayments.Columns.Add(Me.colARB)
        Me.dgPayments.Columns.Add(Me.colInvoice_InvoiceNum)
        Me.dgPayments.Columns.Add(Me.colInvoice_InvoiceDate)
        Me.dgPayments.Columns.Add(Me.colInvoiceLineItem_ApplyDate)
        Me.dgPayments.Columns.Add(Me.colInvoicePayments_ChangedBy)
        Me.dgPayments.Columns.Add(Me.colPaymentHeader_CC_TypeOfCard)
        Me.dgPayments.DataMember = "Payment_View"
        Me.dgPayments.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPayments.DataSource = Me.DsPaymentSelector21
        Me.dgPayments.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPayments.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPayments.Location = New System.Drawing.Point(12, 253)
        Me.dgPayments.Name = "dgPayments"
        Me.dgPayments.ReadOnly = True
        Me.dgPayments.Size = New System.Drawing.Size(660, 259)
        Me.dgPayments.TabIndex = 4
        '
        'colProfile_View_Profile_ReportName
        '
        Me.colProfile_View_Profile_ReportName.Title = "Profile Name"
        Me.colProfile_View_Profile_ReportName.VisibleIndex = 0
        Me.colProfile_View_Profile_ReportName.Width = 220
        Me.colProfile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'colInvoicePayments_PaymentDate
        '
        Me.colInvoicePayments_PaymentDate.FormatSpecifier = "d"
        Me.colInvoicePayments_PaymentDate.Title = "Payment Date"
        Me.colInvoicePayments_PaymentDate.VisibleIndex = 1
        Me.colInvoicePayments_PaymentDate.Width = 101
        Me.colInvoicePayments_PaymentDate.Initialize("InvoicePayments_PaymentDate")
        '
        'colPaymentTypes_PaymentType
        '
        Me.colPaymentTypes_PaymentType.Title = "Payment Type"
        Me.colPaymentTypes_PaymentType.VisibleIndex = 2
        Me.colPaymentTypes_PaymentType.Width = 174
        Me.colPaymentTypes_PaymentType.Initialize("PaymentTypes_PaymentType")
        '
        'colInvoicePayments_Amount
        '
        Me.colInvoicePayments_Amount.FormatSpecifier = "c"
        Me.colInvoicePayments_Amount.Title = "Amount"
        Me.colInvoicePayments_Amount.VisibleIndex = 3
        Me.colInvoicePayments_Amount.Width = 122
        Me.colInvoicePayments_Amount.Initialize("InvoicePayments_Amount")
        '
        'colRevenueItems_ItemName
        '
        Me.colRevenueItems_ItemName.Title = "Revenue Item"
        Me.colRevenueItems_ItemName.VisibleIndex = 4
        Me.colRevenueItems_ItemName.Width = 213
        Me.colRevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'colInvoicePayments_PaymentSource
        '
        Me.colInvoicePayments_PaymentSource.Title = "Payment Source"
        Me.colInvoicePayments_PaymentSource.VisibleIndex = 6
        Me.colInvoicePayments_PaymentSource.Width = 117
        Me.colInvoicePayments_PaymentSource.Initialize("InvoicePayments_PaymentSource")
        '
        'colInvoicePayments_CheckNum
        '
        Me.colInvoicePayments_CheckNum.Title = "Check Num"
        Me.colInvoicePayments_CheckNum.VisibleIndex = 7
        Me.colInvoicePayments_CheckNum.Width = 101
        Me.colInvoicePayments_CheckNum.Initialize("InvoicePayments_CheckNum")
        '
        'colInvoicePayments_ProfileID
        '
        Me.colInvoicePayments_ProfileID.Title = "ProfileID"
        Me.colInvoicePayments_ProfileID.VisibleIndex = 8
        Me.colInvoicePayments_ProfileID.Initialize("InvoicePayments_ProfileID")
        '
        'colInvoicePayments_Refno
        '
        Me.colInvoicePayments_Refno.Title = "Refno"
        Me.colInvoicePayments_Refno.VisibleIndex = 9
        Me.colInvoicePayments_Refno.Width = 137
        Me.colInvoicePayments_Refno.Initialize("InvoicePayments_Refno")
        '
        'colInvoicePayments_Posted
        '
        Me.colInvoicePayments_Posted.Title = "Posted"
        Me.colInvoicePayments_Posted.VisibleIndex = 10
        Me.colInvoicePayments_Posted.Initialize("InvoicePayments_Posted")
        '
        'colInvoicePayments_DatePosted
        '
        Me.colInvoicePayments_DatePosted.FormatSpecifier = "d"
        Me.colInvoicePayments_DatePosted.Title = "Date Posted"
        Me.colInvoicePayments_DatePosted.VisibleIndex = 11
        Me.colInvoicePayments_DatePosted.Initialize("InvoicePayments_DatePosted")
        '
        'colInvoicePayments_Batch_Creation
        '
        Me.colInvoicePayments_Batch_Creation.Title = "Batch Creation"
        Me.colInvoicePayments_Batch_Creation.VisibleIndex = 12
        Me.colInvoicePayments_Batch_Creation.Initialize("InvoicePayments_Batch_Creation")
        '
        'colInvoicePayments_Batch_Posting
        '
        Me.colInvoicePayments_Batch_Posting.Title = "Batch Posting"
        Me.colInvoicePayments_Batch_Posting.VisibleIndex = 13
        Me.colInvoicePayments_Batch_Posting.Initialize("InvoicePayments_Batch_Posting")
        '
        'colInvoicePayments_PaymentID
        '
        Me.colInvoicePayments_PaymentID.Title = "PaymentID"
        Me.colInvoicePayments_PaymentID.VisibleIndex = 14
        Me.colInvoicePayments_PaymentID.Initialize("InvoicePayments_PaymentID")
        '
        'colInvoicePayments_PaymentHeaderID
        '
        Me.colInvoicePayments_PaymentHeaderID.Title = "Payment Header ID"
        Me.colInvoicePayments_PaymentHeaderID.VisibleIndex = 15
        Me.colInvoicePayments_PaymentHeaderID.Width = 133
        Me.colInvoicePayments_PaymentHeaderID.Initialize("InvoicePayments_PaymentHeaderID")
        '
        'colInvoicePayments_InvoiceLineItemID
        '
        Me.colInvoicePayments_InvoiceLineItemID.Title = "Invoice LineItem ID"
        Me.colInvoicePayments_InvoiceLineItemID.VisibleIndex = 16
        Me.colInvoicePayments_InvoiceLineItemID.Width = 153
        Me.colInvoicePayments_InvoiceLineItemID.Initialize("InvoicePayments_InvoiceLineItemID")
        '
        'colInvoicePayments_AppliedFromUnappliedPaymentID
        '
        Me.colInvoicePayments_AppliedFromUnappliedPaymentID.Title = "Applied From Unapplied Payment ID"
        Me.colInvoicePayments_AppliedFromUnappliedPaymentID.VisibleIndex = 17
        Me.colInvoicePayments_AppliedFromUnappliedPaymentID.Width = 233
        Me.colInvoicePayments_AppliedFromUnappliedPaymentID.Initialize("InvoicePayments_AppliedFromUnappliedPaymentID")
        '
        'colInvoicePayments_ApplyDate
        '
        Me.colInvoicePayments_ApplyDate.FormatSpecifier = "d"
        Me.colInvoicePayments_ApplyDate.Title = "Apply Date"
        Me.colInvoicePayments_ApplyDate.VisibleIndex = 18
        Me.colInvoicePayments_ApplyDate.Initialize("InvoicePayments_ApplyDate")
        '
        'colInvoicePayments_PaymentTypeID
        '
        Me.colInvoicePayments_PaymentTypeID.Title = "Payment Type ID"
        Me.colInvoicePayments_PaymentTypeID.VisibleIndex = 19
        Me.colInvoicePayments_PaymentTypeID.Width = 132
        Me.colInvoicePayments_PaymentTypeID.Initialize("InvoicePayments_PaymentTypeID")
        '
        'colPaymentTypes_CreditCardType
        '
        Me.colPaymentTypes_CreditCardType.Title = "Credit Card Payment"
        Me.colPaymentTypes_CreditCardType.VisibleIndex = 5
        Me.colPaymentTypes_CreditCardType.Width = 156
        Me.colPaymentTypes_CreditCardType.Initialize("PaymentTypes_CreditCardType")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Profile_View_Profile_ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_PaymentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypes_PaymentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItems_ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_PaymentSource)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_CheckNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_Refno)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_Batch_Creation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_PaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_InvoiceLineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_AppliedFromUnappliedPaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_PaymentTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypes_CreditCardType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePayments_InvoiceNumber)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ARB)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateInvoice_InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateInvoice_InvoiceDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateInvoiceLineItem_ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateInvoicePayments_ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplatePaymentHeader_CC_TypeOfCard)
        '
        'celldataRowTemplate1Profile_View_Profile_ReportName
        '
        Me.celldataRowTemplate1Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'celldataRowTemplate1InvoicePayments_PaymentDate
        '
        Me.celldataRowTemplate1InvoicePayments_PaymentDate.Initialize("InvoicePayments_PaymentDate")
        '
        'celldataRowTemplate1PaymentTypes_PaymentType
        '
        Me.celldataRowTemplate1PaymentTypes_PaymentType.Initialize("PaymentTypes_PaymentType")
        '
        'celldataRowTemplate1InvoicePayments_Amount
        '
        Me.celldataRowTemplate1InvoicePayments_Amount.Initialize("InvoicePayments_Amount")
        '
        'celldataRowTemplate1RevenueItems_ItemName
        '
        Me.celldataRowTemplate1RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'celldataRowTemplate1InvoicePayments_PaymentSource
        '
        Me.celldataRowTemplate1InvoicePayments_PaymentSource.Initialize("InvoicePayments_PaymentSource")
        '
        'celldataRowTemplate1InvoicePayments_CheckNum
        '
        Me.celldataRowTemplate1InvoicePayments_CheckNum.Initialize("InvoicePayments_CheckNum")
        '
        'celldataRowTemplate1InvoicePayments_ProfileID
        '
        Me.celldataRowTemplate1InvoicePayments_ProfileID.Initialize("InvoicePayments_ProfileID")
        '
        'celldataRowTemplate1InvoicePayments_Refno
        '
        Me.celldataRowTemplate1InvoicePayments_Refno.Initialize("InvoicePayments_Refno")
        '
        'celldataRowTemplate1InvoicePayments_Posted
        '
        Me.celldataRowTemplate1InvoicePayments_Posted.Initialize("InvoicePayments_Posted")
        '
        'celldataRowTemplate1InvoicePayments_DatePosted
        '
        Me.celldataRowTemplate1InvoicePayments_DatePosted.Initialize("InvoicePayments_DatePosted")
        '
        'celldataRowTemplate1InvoicePayments_Batch_Creation
        '
        Me.celldataRowTemplate1InvoicePayments_Batch_Creation.Initialize("InvoicePayments_Batch_Creation")
        '
        'celldataRowTemplate1InvoicePayments_Batch_Posting
        '
        Me.celldataRowTemplate1InvoicePayments_Batch_Posting.Initialize("InvoicePayments_Batch_Posting")
        '
        'celldataRowTemplate1InvoicePayments_PaymentID
        '
        Me.celldataRowTemplate1InvoicePayments_PaymentID.Initialize("InvoicePayments_PaymentID")
        '
        'celldataRowTemplate1InvoicePayments_PaymentHeaderID
        '
        Me.celldataRowTemplate1InvoicePayments_PaymentHeaderID.Initialize("InvoicePayments_PaymentHeaderID")
        '
        'celldataRowTemplate1InvoicePayments_InvoiceLineItemID
        '
        Me.celldataRowTemplate1InvoicePayments_InvoiceLineItemID.Initialize("InvoicePayments_InvoiceLineItemID")
        '
        'celldataRowTemplate1InvoicePayments_AppliedFromUnappliedPaymentID
        '
        Me.celldataRowTemplate1InvoicePayments_AppliedFromUnappliedPaymentID.Initialize("InvoicePayments_AppliedFromUnappliedPaymentID")
        '
        'celldataRowTemplate1InvoicePayments_ApplyDate
        '
        Me.celldataRowTemplate1InvoicePayments_ApplyDate.Initialize("InvoicePayments_ApplyDate")
        '
        'celldataRowTemplate1InvoicePayments_PaymentTypeID
        '
        Me.celldataRowTemplate1InvoicePayments_PaymentTypeID.Initialize("InvoicePayments_PaymentTypeID")
        '
        'celldataRowTemplate1PaymentTypes_CreditCardType
        '
        Me.celldataRowTemplate1PaymentTypes_CreditCardType.Initialize("PaymentTypes_CreditCardType")
        '
        'celldataRowTemplateInvoice_InvoiceNum
        '
        Me.celldataRowTemplateInvoice_InvoiceNum.Initialize("Invoice_InvoiceNum")
        '
        'celldataRowTemplateInvoice_InvoiceDate
        '
        Me.celldataRowTemplateInvoice_InvoiceDate.Initialize("Invoice_InvoiceDate")
        '
        'celldataRowTemplateInvoiceLineItem_ApplyDate
        '
        Me.celldataRowTemplateInvoiceLineItem_ApplyDate.Initialize("InvoiceLineItem_ApplyDate")
        '
        'celldataRowTemplateInvoicePayments_ChangedBy
        '
        Me.celldataRowTemplateInvoicePayments_ChangedBy.Initialize("InvoicePayments_ChangedBy")
        '
        'celldataRowTemplatePaymentHeader_CC_TypeOfCard
        '
        Me.celldataRowTemplatePaymentHeader_CC_TypeOfCard.Initialize("PaymentHeader_CC_TypeOfCard")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Profile_View_Profile_ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_PaymentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypes_PaymentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItems_ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_PaymentSource)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_CheckNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_Refno)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_Batch_Creation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_PaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_InvoiceLineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_AppliedFromUnappliedPaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_PaymentTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypes_CreditCardType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_InvoiceNumber)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ARB)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Invoice_InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Invoice_InvoiceDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItem_ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePayments_ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeader_CC_TypeOfCard)
        '
        'cellColumnManagerRow1Profile_View_Profile_ReportName
        '
        Me.cellColumnManagerRow1Profile_View_Profile_ReportName.Initialize("Profile_View_Profile_ReportName")
        '
        'cellColumnManagerRow1InvoicePayments_PaymentDate
        '
        Me.cellColumnManagerRow1InvoicePayments_PaymentDate.Initialize("InvoicePayments_PaymentDate")
        '
        'cellColumnManagerRow1PaymentTypes_PaymentType
        '
        Me.cellColumnManagerRow1PaymentTypes_PaymentType.Initialize("PaymentTypes_PaymentType")
        '
        'cellColumnManagerRow1InvoicePayments_Amount
        '
        Me.cellColumnManagerRow1InvoicePayments_Amount.Initialize("InvoicePayments_Amount")
        '
        'cellColumnManagerRow1RevenueItems_ItemName
        '
        Me.cellColumnManagerRow1RevenueItems_ItemName.Initialize("RevenueItems_ItemName")
        '
        'cellColumnManagerRow1InvoicePayments_PaymentSource
        '
        Me.cellColumnManagerRow1InvoicePayments_PaymentSource.Initialize("InvoicePayments_PaymentSource")
        '
        'cellColumnManagerRow1InvoicePayments_CheckNum
        '
        Me.cellColumnManagerRow1InvoicePayments_CheckNum.Initialize("InvoicePayments_CheckNum")
        '
        'cellColumnManagerRow1InvoicePayments_ProfileID
        '
        Me.cellColumnManagerRow1InvoicePayments_ProfileID.Initialize("InvoicePayments_ProfileID")
        '
        'cellColumnManagerRow1InvoicePayments_Refno
        '
        Me.cellColumnManagerRow1InvoicePayments_Refno.Initialize("InvoicePayments_Refno")
        '
        'cellColumnManagerRow1InvoicePayments_Posted
        '
        Me.cellColumnManagerRow1InvoicePayments_Posted.Initialize("InvoicePayments_Posted")
        '
        'cellColumnManagerRow1InvoicePayments_DatePosted
        '
        Me.cellColumnManagerRow1InvoicePayments_DatePosted.Initialize("InvoicePayments_DatePosted")
        '
        'cellColumnManagerRow1InvoicePayments_Batch_Creation
        '
        Me.cellColumnManagerRow1InvoicePayments_Batch_Creation.Initialize("InvoicePayments_Batch_Creation")
        '
        'cellColumnManagerRow1InvoicePayments_Batch_Posting
        '
        Me.cellColumnManagerRow1InvoicePayments_Batch_Posting.Initialize("InvoicePayments_Batch_Posting")
        '
        'cellColumnManagerRow1InvoicePayments_PaymentID
        '
        Me.cellColumnManagerRow1InvoicePayments_PaymentID.Initialize("InvoicePayments_PaymentID")
        '
        'cellColumnManagerRow1InvoicePayments_PaymentHeaderID
        '
        Me.cellColumnManagerRow1InvoicePayments_PaymentHeaderID.Initialize("InvoicePayments_PaymentHeaderID")
        '
        'cellColumnManagerRow1InvoicePayments_InvoiceLineItemID
        '
        Me.cellColumnManagerRow1InvoicePayments_InvoiceLineItemID.Initialize("InvoicePayments_InvoiceLineItemID")
        '
        'cellColumnManagerRow1InvoicePayments_AppliedFromUnappliedPaymentID
        '
        Me.cellColumnManagerRow1InvoicePayments_AppliedFromUnappliedPaymentID.Initialize("InvoicePayments_AppliedFromUnappliedPaymentID")
        '
        'cellColumnManagerRow1InvoicePayments_ApplyDate
        '
        Me.cellColumnManagerRow1InvoicePayments_ApplyDate.Initialize("InvoicePayments_ApplyDate")
        '
        'cellColumnManagerRow1InvoicePayments_PaymentTypeID
        '
        Me.cellColumnManagerRow1InvoicePayments_PaymentTypeID.Initialize("InvoicePayments_PaymentTypeID")
        '
        'cellColumnManagerRow1PaymentTypes_CreditCardType
        '
        Me.cellColumnManagerRow1PaymentTypes_CreditCardType.Initialize("PaymentTypes_CreditCardType")
        '
        'cellColumnManagerRow1Invoice_InvoiceNum
        '
        Me.cellColumnManagerRow1Invoice_InvoiceNum.Initialize("Invoice_InvoiceNum")
        '
        'cellColumnManagerRow1Invoice_InvoiceDate
        '
        Me.cellColumnManagerRow1Invoice_InvoiceDate.Initialize("Invoice_InvoiceDate")
        '
        'cellColumnManagerRow1InvoiceLineItem_ApplyDate
        '
        Me.cellColumnManagerRow1InvoiceLineItem_ApplyDate.Initialize("InvoiceLineItem_ApplyDate")
        '
        'cellColumnManagerRow1InvoicePayments_ChangedBy
        '
        Me.cellColumnManagerRow1InvoicePayments_ChangedBy.Initialize("InvoicePayments_ChangedBy")
        '
        'cellColumnManagerRow1PaymentHeader_CC_TypeOfCard
        '
        Me.cellColumnManagerRow1PaymentHeader_CC_TypeOfCard.Initialize("PaymentHeader_CC_TypeOfCard")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.mnuSendReceipts, Me.MenuItem2, Me.mnuChangePaymentType, Me.mnuModifyForOptionalRevItems})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Selected Invoice(s)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "View Selected Profile(s)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "View Selected Credit Card Transaction(s)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "View Receipt(s)"
        '
        'mnuSendReceipts
        '
        Me.mnuSendReceipts.Index = 4
        Me.mnuSendReceipts.Text = "Send Receipt(s)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'mnuChangePaymentType
        '
        Me.mnuChangePaymentType.Index = 6
        Me.mnuChangePaymentType.Text = "Change Payment Type For Selected Payments"
        '
        'mnuModifyForOptionalRevItems
        '
        Me.mnuModifyForOptionalRevItems.Index = 7
        Me.mnuModifyForOptionalRevItems.Text = "Modify Invoice And Payments For Related Revenue Items"
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(565, 224)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(107, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.Text = "Clear Criteria"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'DsPaymentSelector21
        '
        Me.DsPaymentSelector21.DataSetName = "dsPaymentSelector2"
        Me.DsPaymentSelector21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'colInvoicePayments_InvoiceNumber
        '
        Me.colInvoicePayments_InvoiceNumber.Title = "InvoicePayments_InvoiceNumber"
        Me.colInvoicePayments_InvoiceNumber.VisibleIndex = 20
        Me.colInvoicePayments_InvoiceNumber.Initialize("InvoicePayments_InvoiceNumber")
        '
        'cellColumnManagerRow1InvoicePayments_InvoiceNumber
        '
        Me.cellColumnManagerRow1InvoicePayments_InvoiceNumber.Initialize("InvoicePayments_InvoiceNumber")
        '
        'celldataRowTemplate1InvoicePayments_InvoiceNumber
        '
        Me.celldataRowTemplate1InvoicePayments_InvoiceNumber.Initialize("InvoicePayments_InvoiceNumber")
        '
        'colARB
        '
        Me.colARB.Title = "ARB"
        Me.colARB.VisibleIndex = 21
        Me.colARB.Initialize("ARB")
        '
        'cellColumnManagerRow1ARB
        '
        Me.cellColumnManagerRow1ARB.Initialize("ARB")
        '
        'celldataRowTemplate1ARB
        '
        Me.celldataRowTemplate1ARB.Initialize("ARB")
        '
        'colInvoice_InvoiceNum
        '
        Me.colInvoice_InvoiceNum.Title = "Invoice_InvoiceNum"
        Me.colInvoice_InvoiceNum.VisibleIndex = 22
        Me.colInvoice_InvoiceNum.Initialize("Invoice_InvoiceNum")
        '
        'cellColumnManagerRow1Invoice_InvoiceNum
        '
        Me.cellColumnManagerRow1Invoice_InvoiceNum.Initialize("Invoice_InvoiceNum")
        '
        'celldataRowTemplateInvoice_InvoiceNum
        '
        Me.celldataRowTemplateInvoice_InvoiceNum.Initialize("Invoice_InvoiceNum")
        '
        'colInvoice_InvoiceDate
        '
        Me.colInvoice_InvoiceDate.Title = "Invoice_InvoiceDate"
        Me.colInvoice_InvoiceDate.VisibleIndex = 23
        Me.colInvoice_InvoiceDate.Initialize("Invoice_InvoiceDate")
        '
        'cellColumnManagerRow1Invoice_InvoiceDate
        '
        Me.cellColumnManagerRow1Invoice_InvoiceDate.Initialize("Invoice_InvoiceDate")
        '
        'celldataRowTemplateInvoice_InvoiceDate
        '
        Me.celldataRowTemplateInvoice_InvoiceDate.Initialize("Invoice_InvoiceDate")
        '
        'colInvoiceLineItem_ApplyDate
        '
        Me.colInvoiceLineItem_ApplyDate.Title = "InvoiceLineItem_ApplyDate"
        Me.colInvoiceLineItem_ApplyDate.VisibleIndex = 24
        Me.colInvoiceLineItem_ApplyDate.Initialize("InvoiceLineItem_ApplyDate")
        '
        'cellColumnManagerRow1InvoiceLineItem_ApplyDate
        '
        Me.cellColumnManagerRow1InvoiceLineItem_ApplyDate.Initialize("InvoiceLineItem_ApplyDate")
        '
        'celldataRowTemplateInvoiceLineItem_ApplyDate
        '
        Me.celldataRowTemplateInvoiceLineItem_ApplyDate.Initialize("InvoiceLineItem_ApplyDate")
        '
        'colInvoicePayments_ChangedBy
        '
        Me.colInvoicePayments_ChangedBy.Title = "InvoicePayments_ChangedBy"
        Me.colInvoicePayments_ChangedBy.VisibleIndex = 25
        Me.colInvoicePayments_ChangedBy.Initialize("InvoicePayments_ChangedBy")
        '
        'cellColumnManagerRow1InvoicePayments_ChangedBy
        '
        Me.cellColumnManagerRow1InvoicePayments_ChangedBy.Initialize("InvoicePayments_ChangedBy")
        '
        'celldataRowTemplateInvoicePayments_ChangedBy
        '
        Me.celldataRowTemplateInvoicePayments_ChangedBy.Initialize("InvoicePayments_ChangedBy")
        '
        'colPaymentHeader_CC_TypeOfCard
        '
        Me.colPaymentHeader_CC_TypeOfCard.Title = "PaymentHeader_CC_TypeOfCard"
        Me.colPaymentHeader_CC_TypeOfCard.VisibleIndex = 26
        Me.colPaymentHeader_CC_TypeOfCard.Initialize("PaymentHeader_CC_TypeOfCard")
        '
        'cellColumnManagerRow1PaymentHeader_CC_TypeOfCard
        '
        Me.cellColumnManagerRow1PaymentHeader_CC_TypeOfCard.Initialize("PaymentHeader_CC_TypeOfCard")
        '
        'celldataRowTemplatePaymentHeader_CC_TypeOfCard
        '
        Me.celldataRowTemplatePaymentHeader_CC_TypeOfCard.Initialize("PaymentHeader_CC_TypeOfCard")
        '
        'frmPaymentBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 524)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.dgPayments)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmPaymentBrowser"
        Me.Text = "Payment Selector"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPaymentSelector21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
