<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactions
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactions))
        Me.dgTransactions = New Xceed.Grid.GridControl()
        Me.colTransactionID = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colEntryDate = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colAccount = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentID = New Xceed.Grid.DataBoundColumn()
        Me.colUnappliedPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colOriginalTranCode = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAmount = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAmount = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1TransactionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EntryDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Account = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustmentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnappliedPaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OriginalTranCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAmount = New Xceed.Grid.DataCell()
        Me.DsGLTransactions1 = New dsGLTransactions()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1TransactionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EntryDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Account = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustmentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnappliedPaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OriginalTranCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAmount = New Xceed.Grid.ColumnManagerCell()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.txtDebits = New System.Windows.Forms.TextBox()
        Me.txtCredits = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsGLTransactions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgTransactions
        '
        Me.dgTransactions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgTransactions.Columns.Add(Me.colTransactionID)
        Me.dgTransactions.Columns.Add(Me.colApplyDate)
        Me.dgTransactions.Columns.Add(Me.colEntryDate)
        Me.dgTransactions.Columns.Add(Me.colDatePosted)
        Me.dgTransactions.Columns.Add(Me.colAccount)
        Me.dgTransactions.Columns.Add(Me.colDescr)
        Me.dgTransactions.Columns.Add(Me.colChangedBy)
        Me.dgTransactions.Columns.Add(Me.colDateCreated)
        Me.dgTransactions.Columns.Add(Me.colDateChanged)
        Me.dgTransactions.Columns.Add(Me.colLineItemID)
        Me.dgTransactions.Columns.Add(Me.colPaymentID)
        Me.dgTransactions.Columns.Add(Me.colPaymentHeaderID)
        Me.dgTransactions.Columns.Add(Me.colAdjustmentID)
        Me.dgTransactions.Columns.Add(Me.colUnappliedPaymentID)
        Me.dgTransactions.Columns.Add(Me.colOriginalTranCode)
        Me.dgTransactions.Columns.Add(Me.colBatch_Posting)
        Me.dgTransactions.Columns.Add(Me.colDebitAmount)
        Me.dgTransactions.Columns.Add(Me.colCreditAmount)
        Me.dgTransactions.DataMember = "Transactions"
        Me.dgTransactions.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTransactions.DataSource = Me.DsGLTransactions1
        Me.dgTransactions.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTransactions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTransactions.Location = New System.Drawing.Point(12, 78)
        Me.dgTransactions.Name = "dgTransactions"
        Me.dgTransactions.ReadOnly = True
        Me.dgTransactions.Size = New System.Drawing.Size(667, 430)
        Me.dgTransactions.TabIndex = 0
        '
        'colTransactionID
        '
        Me.colTransactionID.Title = "TransactionID"
        Me.colTransactionID.VisibleIndex = 5
        Me.colTransactionID.Initialize("TransactionID")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "ApplyDate"
        Me.colApplyDate.VisibleIndex = 0
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colEntryDate
        '
        Me.colEntryDate.FormatSpecifier = "d"
        Me.colEntryDate.Title = "EntryDate"
        Me.colEntryDate.VisibleIndex = 6
        Me.colEntryDate.Initialize("EntryDate")
        '
        'colDatePosted
        '
        Me.colDatePosted.FormatSpecifier = "d"
        Me.colDatePosted.Title = "DatePosted"
        Me.colDatePosted.VisibleIndex = 7
        Me.colDatePosted.Initialize("DatePosted")
        '
        'colAccount
        '
        Me.colAccount.Title = "Account"
        Me.colAccount.VisibleIndex = 1
        Me.colAccount.Width = 133
        Me.colAccount.Initialize("Account")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 365
        Me.colDescr.Initialize("Descr")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.VisibleIndex = 8
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 9
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 10
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colLineItemID
        '
        Me.colLineItemID.Title = "LineItemID"
        Me.colLineItemID.VisibleIndex = 11
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colPaymentID
        '
        Me.colPaymentID.Title = "PaymentID"
        Me.colPaymentID.VisibleIndex = 12
        Me.colPaymentID.Initialize("PaymentID")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.Title = "Payment HeaderID"
        Me.colPaymentHeaderID.VisibleIndex = 13
        Me.colPaymentHeaderID.Width = 138
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colAdjustmentID
        '
        Me.colAdjustmentID.Title = "AdjustmentID"
        Me.colAdjustmentID.VisibleIndex = 14
        Me.colAdjustmentID.Initialize("AdjustmentID")
        '
        'colUnappliedPaymentID
        '
        Me.colUnappliedPaymentID.Title = "Unapplied PaymentID"
        Me.colUnappliedPaymentID.VisibleIndex = 15
        Me.colUnappliedPaymentID.Width = 155
        Me.colUnappliedPaymentID.Initialize("UnappliedPaymentID")
        '
        'colOriginalTranCode
        '
        Me.colOriginalTranCode.Title = "Original Tran Code"
        Me.colOriginalTranCode.VisibleIndex = 16
        Me.colOriginalTranCode.Width = 176
        Me.colOriginalTranCode.Initialize("OriginalTranCode")
        '
        'colBatch_Posting
        '
        Me.colBatch_Posting.Title = "Batch Posting"
        Me.colBatch_Posting.VisibleIndex = 17
        Me.colBatch_Posting.Initialize("Batch_Posting")
        '
        'colDebitAmount
        '
        Me.colDebitAmount.FormatSpecifier = "c"
        Me.colDebitAmount.Title = "Debit Amount"
        Me.colDebitAmount.VisibleIndex = 2
        Me.colDebitAmount.Initialize("DebitAmount")
        '
        'colCreditAmount
        '
        Me.colCreditAmount.FormatSpecifier = "c"
        Me.colCreditAmount.Title = "Credit Amount"
        Me.colCreditAmount.VisibleIndex = 3
        Me.colCreditAmount.Initialize("CreditAmount")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TransactionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EntryDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Account)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustmentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnappliedPaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OriginalTranCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAmount)
        '
        'celldataRowTemplate1TransactionID
        '
        Me.celldataRowTemplate1TransactionID.Initialize("TransactionID")
        '
        'celldataRowTemplate1ApplyDate
        '
        Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
        '
        'celldataRowTemplate1EntryDate
        '
        Me.celldataRowTemplate1EntryDate.Initialize("EntryDate")
        '
        'celldataRowTemplate1DatePosted
        '
        Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
        '
        'celldataRowTemplate1Account
        '
        Me.celldataRowTemplate1Account.Initialize("Account")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1LineItemID
        '
        Me.celldataRowTemplate1LineItemID.Initialize("LineItemID")
        '
        'celldataRowTemplate1PaymentID
        '
        Me.celldataRowTemplate1PaymentID.Initialize("PaymentID")
        '
        'celldataRowTemplate1PaymentHeaderID
        '
        Me.celldataRowTemplate1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'celldataRowTemplate1AdjustmentID
        '
        Me.celldataRowTemplate1AdjustmentID.Initialize("AdjustmentID")
        '
        'celldataRowTemplate1UnappliedPaymentID
        '
        Me.celldataRowTemplate1UnappliedPaymentID.Initialize("UnappliedPaymentID")
        '
        'celldataRowTemplate1OriginalTranCode
        '
        Me.celldataRowTemplate1OriginalTranCode.Initialize("OriginalTranCode")
        '
        'celldataRowTemplate1Batch_Posting
        '
        Me.celldataRowTemplate1Batch_Posting.Initialize("Batch_Posting")
        '
        'celldataRowTemplate1DebitAmount
        '
        Me.celldataRowTemplate1DebitAmount.Initialize("DebitAmount")
        '
        'celldataRowTemplate1CreditAmount
        '
        Me.celldataRowTemplate1CreditAmount.Initialize("CreditAmount")
        '
        'DsGLTransactions1
        '
        Me.DsGLTransactions1.DataSetName = "dsGLTransactions"
        Me.DsGLTransactions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TransactionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EntryDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Account)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustmentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnappliedPaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OriginalTranCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAmount)
        '
        'cellColumnManagerRow1TransactionID
        '
        Me.cellColumnManagerRow1TransactionID.Initialize("TransactionID")
        '
        'cellColumnManagerRow1ApplyDate
        '
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow1EntryDate
        '
        Me.cellColumnManagerRow1EntryDate.Initialize("EntryDate")
        '
        'cellColumnManagerRow1DatePosted
        '
        Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
        '
        'cellColumnManagerRow1Account
        '
        Me.cellColumnManagerRow1Account.Initialize("Account")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1LineItemID
        '
        Me.cellColumnManagerRow1LineItemID.Initialize("LineItemID")
        '
        'cellColumnManagerRow1PaymentID
        '
        Me.cellColumnManagerRow1PaymentID.Initialize("PaymentID")
        '
        'cellColumnManagerRow1PaymentHeaderID
        '
        Me.cellColumnManagerRow1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'cellColumnManagerRow1AdjustmentID
        '
        Me.cellColumnManagerRow1AdjustmentID.Initialize("AdjustmentID")
        '
        'cellColumnManagerRow1UnappliedPaymentID
        '
        Me.cellColumnManagerRow1UnappliedPaymentID.Initialize("UnappliedPaymentID")
        '
        'cellColumnManagerRow1OriginalTranCode
        '
        Me.cellColumnManagerRow1OriginalTranCode.Initialize("OriginalTranCode")
        '
        'cellColumnManagerRow1Batch_Posting
        '
        Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
        '
        'cellColumnManagerRow1DebitAmount
        '
        Me.cellColumnManagerRow1DebitAmount.Initialize("DebitAmount")
        '
        'cellColumnManagerRow1CreditAmount
        '
        Me.cellColumnManagerRow1CreditAmount.Initialize("CreditAmount")
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(12, 50)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(116, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(165, 50)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(116, 22)
        Me.dteEndDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "POSTED TRANSACTIONS:"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(287, 50)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'txtDebits
        '
        Me.txtDebits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDebits.Location = New System.Drawing.Point(405, 50)
        Me.txtDebits.Name = "txtDebits"
        Me.txtDebits.ReadOnly = True
        Me.txtDebits.Size = New System.Drawing.Size(116, 22)
        Me.txtDebits.TabIndex = 5
        Me.txtDebits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCredits
        '
        Me.txtCredits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCredits.Location = New System.Drawing.Point(531, 50)
        Me.txtCredits.Name = "txtCredits"
        Me.txtCredits.ReadOnly = True
        Me.txtCredits.Size = New System.Drawing.Size(116, 22)
        Me.txtCredits.TabIndex = 6
        Me.txtCredits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(474, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Debits"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(595, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Credits"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "To:"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(653, 50)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 14)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Apply Dates From:"
        '
        'frmTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 520)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCredits)
        Me.Controls.Add(Me.txtDebits)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.dgTransactions)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmTransactions"
        Me.Text = "Posted Transactions"
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsGLTransactions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgTransactions As Xceed.Grid.GridControl
    Friend WithEvents colTransactionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEntryDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentHeaderID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdjustmentID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUnappliedPaymentID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOriginalTranCode As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDebitAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreditAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1TransactionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EntryDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DatePosted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Account As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LineItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentHeaderID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AdjustmentID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UnappliedPaymentID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1OriginalTranCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Posting As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DebitAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CreditAmount As Xceed.Grid.DataCell
    Friend WithEvents DsGLTransactions1 As dsGLTransactions
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1TransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EntryDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Account As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PaymentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PaymentHeaderID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AdjustmentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UnappliedPaymentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1OriginalTranCode As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DebitAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CreditAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents txtDebits As System.Windows.Forms.TextBox
    Friend WithEvents txtCredits As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
