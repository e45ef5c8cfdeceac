<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHBAExport
    Inherits System.Windows.Forms.Form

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
        Me.dgData = New System.Windows.Forms.DataGridView()
        Me.colDgDataProfileId = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.mnuExportGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiExportGridMenuItemExportToCsv = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgValidationIssues = New System.Windows.Forms.DataGridView()
        Me.LineNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValidationIssue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileId = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.mnuValidation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiValidationGridMenuItemExportToCsv = New System.Windows.Forms.ToolStripMenuItem()
        Me.rdoChangesSinceLastBatch = New System.Windows.Forms.RadioButton()
        Me.rdoHistoricalBatch = New System.Windows.Forms.RadioButton()
        Me.ddBatch = New System.Windows.Forms.ComboBox()
        Me.lblLastExportBatchDate = New System.Windows.Forms.Label()
        Me.tblExportData = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlExportDataControls = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnExcludeSelectedTransactions = New System.Windows.Forms.Button()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuExportGridContextMenu.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgValidationIssues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuValidation.SuspendLayout()
        Me.tblExportData.SuspendLayout()
        Me.pnlExportDataControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgData
        '
        Me.dgData.AllowUserToAddRows = False
        Me.dgData.AllowUserToDeleteRows = False
        Me.dgData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDgDataProfileId})
        Me.dgData.ContextMenuStrip = Me.mnuExportGridContextMenu
        Me.dgData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgData.Location = New System.Drawing.Point(4, 36)
        Me.dgData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgData.Name = "dgData"
        Me.dgData.ReadOnly = True
        Me.dgData.Size = New System.Drawing.Size(686, 332)
        Me.dgData.TabIndex = 0
        '
        'colDgDataProfileId
        '
        Me.colDgDataProfileId.DataPropertyName = "ProfileId"
        Me.colDgDataProfileId.HeaderText = "ProfileId"
        Me.colDgDataProfileId.Name = "colDgDataProfileId"
        Me.colDgDataProfileId.ReadOnly = True
        Me.colDgDataProfileId.Width = 62
        '
        'mnuExportGridContextMenu
        '
        Me.mnuExportGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportGridMenuItemExportToCsv})
        Me.mnuExportGridContextMenu.Name = "mnuExportGridContextMenu"
        Me.mnuExportGridContextMenu.Size = New System.Drawing.Size(416, 26)
        '
        'tsmiExportGridMenuItemExportToCsv
        '
        Me.tsmiExportGridMenuItemExportToCsv.Name = "tsmiExportGridMenuItemExportToCsv"
        Me.tsmiExportGridMenuItemExportToCsv.Size = New System.Drawing.Size(415, 22)
        Me.tsmiExportGridMenuItemExportToCsv.Text = "Export the data to csv.  Note: this will not trigger an export batch."
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(571, 60)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 27)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "BELBETO Export"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(14, 505)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(66, 28)
        Me.btnExport.TabIndex = 9
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(18, 92)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(708, 407)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tblExportData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(700, 377)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Export Data"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgValidationIssues)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(700, 377)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Validation Issues"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgValidationIssues
        '
        Me.dgValidationIssues.AllowUserToAddRows = False
        Me.dgValidationIssues.AllowUserToDeleteRows = False
        Me.dgValidationIssues.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgValidationIssues.BackgroundColor = System.Drawing.Color.White
        Me.dgValidationIssues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgValidationIssues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LineNumber, Me.ValidationIssue, Me.ProfileId})
        Me.dgValidationIssues.ContextMenuStrip = Me.mnuValidation
        Me.dgValidationIssues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgValidationIssues.Location = New System.Drawing.Point(3, 3)
        Me.dgValidationIssues.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgValidationIssues.Name = "dgValidationIssues"
        Me.dgValidationIssues.ReadOnly = True
        Me.dgValidationIssues.Size = New System.Drawing.Size(694, 371)
        Me.dgValidationIssues.TabIndex = 1
        '
        'LineNumber
        '
        Me.LineNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LineNumber.DataPropertyName = "LineNumber"
        Me.LineNumber.HeaderText = "Line #"
        Me.LineNumber.Name = "LineNumber"
        Me.LineNumber.ReadOnly = True
        Me.LineNumber.Width = 68
        '
        'ValidationIssue
        '
        Me.ValidationIssue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValidationIssue.DataPropertyName = "ValidationIssue"
        Me.ValidationIssue.HeaderText = "Validation Issue"
        Me.ValidationIssue.Name = "ValidationIssue"
        Me.ValidationIssue.ReadOnly = True
        Me.ValidationIssue.Width = 480
        '
        'ProfileId
        '
        Me.ProfileId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProfileId.DataPropertyName = "ProfileId"
        Me.ProfileId.HeaderText = "ProfileId"
        Me.ProfileId.Name = "ProfileId"
        Me.ProfileId.ReadOnly = True
        Me.ProfileId.Width = 120
        '
        'mnuValidation
        '
        Me.mnuValidation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiValidationGridMenuItemExportToCsv})
        Me.mnuValidation.Name = "mnuValidation"
        Me.mnuValidation.Size = New System.Drawing.Size(416, 26)
        '
        'tsmiValidationGridMenuItemExportToCsv
        '
        Me.tsmiValidationGridMenuItemExportToCsv.Name = "tsmiValidationGridMenuItemExportToCsv"
        Me.tsmiValidationGridMenuItemExportToCsv.Size = New System.Drawing.Size(415, 22)
        Me.tsmiValidationGridMenuItemExportToCsv.Text = "Export the data to csv.  Note: this will not trigger an export batch."
        '
        'rdoChangesSinceLastBatch
        '
        Me.rdoChangesSinceLastBatch.AutoSize = True
        Me.rdoChangesSinceLastBatch.Checked = True
        Me.rdoChangesSinceLastBatch.Location = New System.Drawing.Point(18, 34)
        Me.rdoChangesSinceLastBatch.Name = "rdoChangesSinceLastBatch"
        Me.rdoChangesSinceLastBatch.Size = New System.Drawing.Size(308, 21)
        Me.rdoChangesSinceLastBatch.TabIndex = 14
        Me.rdoChangesSinceLastBatch.TabStop = True
        Me.rdoChangesSinceLastBatch.Text = "New Changes Since The Last Exported Batch On:"
        Me.rdoChangesSinceLastBatch.UseVisualStyleBackColor = True
        '
        'rdoHistoricalBatch
        '
        Me.rdoHistoricalBatch.AutoSize = True
        Me.rdoHistoricalBatch.Location = New System.Drawing.Point(18, 62)
        Me.rdoHistoricalBatch.Name = "rdoHistoricalBatch"
        Me.rdoHistoricalBatch.Size = New System.Drawing.Size(195, 21)
        Me.rdoHistoricalBatch.TabIndex = 15
        Me.rdoHistoricalBatch.Text = "Historical Changes For Batch:"
        Me.rdoHistoricalBatch.UseVisualStyleBackColor = True
        '
        'ddBatch
        '
        Me.ddBatch.FormattingEnabled = True
        Me.ddBatch.Location = New System.Drawing.Point(343, 62)
        Me.ddBatch.Name = "ddBatch"
        Me.ddBatch.Size = New System.Drawing.Size(221, 25)
        Me.ddBatch.TabIndex = 16
        Me.ddBatch.Visible = False
        '
        'lblLastExportBatchDate
        '
        Me.lblLastExportBatchDate.AutoSize = True
        Me.lblLastExportBatchDate.Location = New System.Drawing.Point(340, 34)
        Me.lblLastExportBatchDate.Name = "lblLastExportBatchDate"
        Me.lblLastExportBatchDate.Size = New System.Drawing.Size(60, 17)
        Me.lblLastExportBatchDate.TabIndex = 17
        Me.lblLastExportBatchDate.Text = "1/1/1900"
        '
        'tblExportData
        '
        Me.tblExportData.ColumnCount = 1
        Me.tblExportData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblExportData.Controls.Add(Me.dgData, 0, 1)
        Me.tblExportData.Controls.Add(Me.pnlExportDataControls, 0, 0)
        Me.tblExportData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblExportData.Location = New System.Drawing.Point(3, 3)
        Me.tblExportData.Name = "tblExportData"
        Me.tblExportData.RowCount = 2
        Me.tblExportData.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblExportData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblExportData.Size = New System.Drawing.Size(694, 371)
        Me.tblExportData.TabIndex = 1
        '
        'pnlExportDataControls
        '
        Me.pnlExportDataControls.AutoSize = True
        Me.pnlExportDataControls.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlExportDataControls.Controls.Add(Me.btnExcludeSelectedTransactions)
        Me.pnlExportDataControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportDataControls.Location = New System.Drawing.Point(3, 3)
        Me.pnlExportDataControls.Name = "pnlExportDataControls"
        Me.pnlExportDataControls.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlExportDataControls.Size = New System.Drawing.Size(688, 27)
        Me.pnlExportDataControls.TabIndex = 1
        '
        'btnExcludeSelectedTransactions
        '
        Me.btnExcludeSelectedTransactions.AutoSize = True
        Me.btnExcludeSelectedTransactions.Location = New System.Drawing.Point(494, 0)
        Me.btnExcludeSelectedTransactions.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcludeSelectedTransactions.Name = "btnRemoveSelectedTransactions"
        Me.btnExcludeSelectedTransactions.Size = New System.Drawing.Size(194, 27)
        Me.btnExcludeSelectedTransactions.TabIndex = 0
        Me.btnExcludeSelectedTransactions.Text = "Exclude Selected Transactions"
        Me.btnExcludeSelectedTransactions.UseVisualStyleBackColor = True
        '
        'frmHBAExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(740, 548)
        Me.Controls.Add(Me.lblLastExportBatchDate)
        Me.Controls.Add(Me.ddBatch)
        Me.Controls.Add(Me.rdoHistoricalBatch)
        Me.Controls.Add(Me.rdoChangesSinceLastBatch)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSearch)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmHBAExport"
        Me.Text = "BELBETO Export"
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuExportGridContextMenu.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgValidationIssues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuValidation.ResumeLayout(False)
        Me.tblExportData.ResumeLayout(False)
        Me.tblExportData.PerformLayout()
        Me.pnlExportDataControls.ResumeLayout(False)
        Me.pnlExportDataControls.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgData As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgValidationIssues As System.Windows.Forms.DataGridView
    Friend WithEvents mnuValidation As ContextMenuStrip
    Friend WithEvents rdoChangesSinceLastBatch As RadioButton
    Friend WithEvents rdoHistoricalBatch As RadioButton
    Friend WithEvents ddBatch As ComboBox
    Friend WithEvents lblLastExportBatchDate As Label
    Friend WithEvents colDgDataProfileId As DataGridViewLinkColumn
    Friend WithEvents LineNumber As DataGridViewTextBoxColumn
    Friend WithEvents ValidationIssue As DataGridViewTextBoxColumn
    Friend WithEvents ProfileId As DataGridViewLinkColumn
    Friend WithEvents mnuExportGridContextMenu As ContextMenuStrip
    Friend WithEvents tsmiExportGridMenuItemExportToCsv As ToolStripMenuItem
    Friend WithEvents tsmiValidationGridMenuItemExportToCsv As ToolStripMenuItem
    Friend WithEvents tblExportData As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlExportDataControls As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnExcludeSelectedTransactions As System.Windows.Forms.Button
End Class
