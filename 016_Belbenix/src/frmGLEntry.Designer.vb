<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGLEntry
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdPost = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.dsGlEntries = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.gvGLEntries = New System.Windows.Forms.DataGridView()
        Me.DebitAccountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CreditAccountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AmountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DefRevRecogDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.InvoiceLineItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdjustmentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnappliedPaymentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBatch = New System.Windows.Forms.TextBox()
        Me.dteApplyDateControl = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dsGlEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGLEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPost
        '
        Me.cmdPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost.Location = New System.Drawing.Point(12, 387)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.Size = New System.Drawing.Size(75, 23)
        Me.cmdPost.TabIndex = 2
        Me.cmdPost.Text = "Post"
        Me.cmdPost.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 387)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Close"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'dsGlEntries
        '
        Me.dsGlEntries.DataSetName = "dsGlEntries1"
        Me.dsGlEntries.EnforceConstraints = False
        Me.dsGlEntries.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable1.TableName = "GLEntries"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AccountingPackageID"
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn1.DefaultValue = 0
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "DebitAccount"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "CreditAccount"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Amount"
        Me.DataColumn4.DataType = GetType(Double)
        Me.DataColumn4.DefaultValue = 0
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "DefRevRecog"
        Me.DataColumn5.DataType = GetType(Boolean)
        Me.DataColumn5.DefaultValue = False
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "InvoiceLineItemID"
        Me.DataColumn6.DataType = GetType(Integer)
        Me.DataColumn6.DefaultValue = 0
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "PaymentID"
        Me.DataColumn7.DataType = GetType(Integer)
        Me.DataColumn7.DefaultValue = 0
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "AdjustmentID"
        Me.DataColumn8.DataType = GetType(Integer)
        Me.DataColumn8.DefaultValue = 0
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "UnappliedPaymentID"
        Me.DataColumn9.DataType = GetType(Integer)
        Me.DataColumn9.DefaultValue = 0
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Notes"
        Me.DataColumn10.DefaultValue = ""
        '
        'gvGLEntries
        '
        Me.gvGLEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvGLEntries.AutoGenerateColumns = False
        Me.gvGLEntries.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGLEntries.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvGLEntries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvGLEntries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DebitAccountDataGridViewTextBoxColumn, Me.CreditAccountDataGridViewTextBoxColumn, Me.AmountDataGridViewTextBoxColumn, Me.Notes, Me.DefRevRecogDataGridViewCheckBoxColumn, Me.InvoiceLineItemID, Me.PaymentID, Me.AdjustmentID, Me.UnappliedPaymentID})
        Me.gvGLEntries.DataSource = Me.BindingSource1
        Me.gvGLEntries.Location = New System.Drawing.Point(12, 132)
        Me.gvGLEntries.MultiSelect = False
        Me.gvGLEntries.Name = "gvGLEntries"
        Me.gvGLEntries.RowHeadersWidth = 20
        Me.gvGLEntries.Size = New System.Drawing.Size(662, 247)
        Me.gvGLEntries.TabIndex = 65
        '
        'DebitAccountDataGridViewTextBoxColumn
        '
        Me.DebitAccountDataGridViewTextBoxColumn.DataPropertyName = "DebitAccount"
        Me.DebitAccountDataGridViewTextBoxColumn.HeaderText = "Debit Account"
        Me.DebitAccountDataGridViewTextBoxColumn.Name = "DebitAccountDataGridViewTextBoxColumn"
        Me.DebitAccountDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DebitAccountDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DebitAccountDataGridViewTextBoxColumn.Width = 108
        '
        'CreditAccountDataGridViewTextBoxColumn
        '
        Me.CreditAccountDataGridViewTextBoxColumn.DataPropertyName = "CreditAccount"
        Me.CreditAccountDataGridViewTextBoxColumn.HeaderText = "Credit Account"
        Me.CreditAccountDataGridViewTextBoxColumn.Name = "CreditAccountDataGridViewTextBoxColumn"
        Me.CreditAccountDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CreditAccountDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CreditAccountDataGridViewTextBoxColumn.Width = 113
        '
        'AmountDataGridViewTextBoxColumn
        '
        Me.AmountDataGridViewTextBoxColumn.DataPropertyName = "Amount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "C"
        Me.AmountDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.AmountDataGridViewTextBoxColumn.HeaderText = "Amount"
        Me.AmountDataGridViewTextBoxColumn.Name = "AmountDataGridViewTextBoxColumn"
        Me.AmountDataGridViewTextBoxColumn.ReadOnly = True
        Me.AmountDataGridViewTextBoxColumn.Width = 80
        '
        'Notes
        '
        Me.Notes.DataPropertyName = "Notes"
        Me.Notes.HeaderText = "Notes"
        Me.Notes.Name = "Notes"
        Me.Notes.Width = 69
        '
        'DefRevRecogDataGridViewCheckBoxColumn
        '
        Me.DefRevRecogDataGridViewCheckBoxColumn.DataPropertyName = "DefRevRecog"
        Me.DefRevRecogDataGridViewCheckBoxColumn.HeaderText = "Deferred Revenue Recognition Entry"
        Me.DefRevRecogDataGridViewCheckBoxColumn.Name = "DefRevRecogDataGridViewCheckBoxColumn"
        Me.DefRevRecogDataGridViewCheckBoxColumn.ReadOnly = True
        Me.DefRevRecogDataGridViewCheckBoxColumn.Width = 187
        '
        'InvoiceLineItemID
        '
        Me.InvoiceLineItemID.DataPropertyName = "InvoiceLineItemID"
        Me.InvoiceLineItemID.HeaderText = "InvoiceLineItemID"
        Me.InvoiceLineItemID.Name = "InvoiceLineItemID"
        Me.InvoiceLineItemID.ReadOnly = True
        Me.InvoiceLineItemID.Width = 146
        '
        'PaymentID
        '
        Me.PaymentID.DataPropertyName = "PaymentID"
        Me.PaymentID.HeaderText = "PaymentID"
        Me.PaymentID.Name = "PaymentID"
        Me.PaymentID.ReadOnly = True
        Me.PaymentID.Width = 101
        '
        'AdjustmentID
        '
        Me.AdjustmentID.DataPropertyName = "AdjustmentID"
        Me.AdjustmentID.HeaderText = "AdjustmentID"
        Me.AdjustmentID.Name = "AdjustmentID"
        Me.AdjustmentID.ReadOnly = True
        Me.AdjustmentID.Width = 118
        '
        'UnappliedPaymentID
        '
        Me.UnappliedPaymentID.DataPropertyName = "UnappliedPaymentID"
        Me.UnappliedPaymentID.HeaderText = "UnappliedPaymentID"
        Me.UnappliedPaymentID.Name = "UnappliedPaymentID"
        Me.UnappliedPaymentID.ReadOnly = True
        Me.UnappliedPaymentID.Width = 164
        '
        'BindingSource1
        '
        Me.BindingSource1.AllowNew = False
        Me.BindingSource1.DataMember = "GLEntries"
        Me.BindingSource1.DataSource = Me.dsGlEntries
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete Entry"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 14)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Posting Batch:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBatch
        '
        Me.txtBatch.Location = New System.Drawing.Point(152, 40)
        Me.txtBatch.Name = "txtBatch"
        Me.txtBatch.ReadOnly = True
        Me.txtBatch.Size = New System.Drawing.Size(142, 22)
        Me.txtBatch.TabIndex = 67
        '
        'dteApplyDateControl
        '
        Me.dteApplyDateControl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteApplyDateControl.Location = New System.Drawing.Point(152, 12)
        Me.dteApplyDateControl.Name = "dteApplyDateControl"
        Me.dteApplyDateControl.Size = New System.Drawing.Size(142, 22)
        Me.dteApplyDateControl.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Apply Date:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(152, 68)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(522, 22)
        Me.ddAccountingPackage.TabIndex = 71
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 14)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Accounting Package:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 14)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "General Ledger Entries:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGLEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 420)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddAccountingPackage)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dteApplyDateControl)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtBatch)
        Me.Controls.Add(Me.gvGLEntries)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPost)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmGLEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General Ledger Entry"
        CType(Me.dsGlEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGLEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPost As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dsGlEntries As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents gvGLEntries As System.Windows.Forms.DataGridView
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBatch As System.Windows.Forms.TextBox
    Friend WithEvents dteApplyDateControl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DebitAccountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CreditAccountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AmountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefRevRecogDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents InvoiceLineItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdjustmentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnappliedPaymentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
