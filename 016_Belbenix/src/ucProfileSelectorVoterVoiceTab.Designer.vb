<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucProfileSelectorVoterVoiceTab
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tblForm = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVoterVoiceField = New System.Windows.Forms.Label()
        Me.tblFieldPicker = New System.Windows.Forms.TableLayoutPanel()
        Me.ddCompareToValue = New System.Windows.Forms.ComboBox()
        Me.ddOperator = New System.Windows.Forms.ComboBox()
        Me.ddFieldName = New System.Windows.Forms.ComboBox()
        Me.pnlAddRemoveBtns = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.dsVoterVoiceParams = New System.Data.DataSet()
        Me.dtVoterVoiceParams = New System.Data.DataTable()
        Me.dataColFieldName = New System.Data.DataColumn()
        Me.dataColOperator = New System.Data.DataColumn()
        Me.dataColValue = New System.Data.DataColumn()
        Me.dataColAndOr = New System.Data.DataColumn()
        Me.dgVoterVoiceParams = New System.Windows.Forms.DataGridView()
        Me.dataColDisplayValue = New System.Data.DataColumn()
        Me.colFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOperator = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDisplayValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAndOr = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.tblForm.SuspendLayout()
        Me.tblFieldPicker.SuspendLayout()
        Me.pnlAddRemoveBtns.SuspendLayout()
        Me.tblMain.SuspendLayout()
        CType(Me.dsVoterVoiceParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVoterVoiceParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgVoterVoiceParams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblForm
        '
        Me.tblForm.AutoSize = True
        Me.tblForm.ColumnCount = 1
        Me.tblForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblForm.Controls.Add(Me.lblVoterVoiceField, 0, 0)
        Me.tblForm.Controls.Add(Me.tblFieldPicker, 0, 1)
        Me.tblForm.Controls.Add(Me.pnlAddRemoveBtns, 0, 2)
        Me.tblForm.Controls.Add(Me.dgVoterVoiceParams, 0, 3)
        Me.tblForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblForm.Location = New System.Drawing.Point(5, 23)
        Me.tblForm.Margin = New System.Windows.Forms.Padding(0)
        Me.tblForm.Name = "tblForm"
        Me.tblForm.RowCount = 4
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblForm.Size = New System.Drawing.Size(682, 408)
        Me.tblForm.TabIndex = 0
        '
        'lblVoterVoiceField
        '
        Me.lblVoterVoiceField.AutoSize = True
        Me.lblVoterVoiceField.Location = New System.Drawing.Point(3, 8)
        Me.lblVoterVoiceField.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.lblVoterVoiceField.Name = "lblVoterVoiceField"
        Me.lblVoterVoiceField.Size = New System.Drawing.Size(87, 13)
        Me.lblVoterVoiceField.TabIndex = 0
        Me.lblVoterVoiceField.Text = "VoterVoice Field:"
        '
        'tblFieldPicker
        '
        Me.tblFieldPicker.AutoSize = True
        Me.tblFieldPicker.ColumnCount = 3
        Me.tblFieldPicker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblFieldPicker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblFieldPicker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFieldPicker.Controls.Add(Me.ddCompareToValue, 2, 0)
        Me.tblFieldPicker.Controls.Add(Me.ddOperator, 1, 0)
        Me.tblFieldPicker.Controls.Add(Me.ddFieldName, 0, 0)
        Me.tblFieldPicker.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblFieldPicker.Location = New System.Drawing.Point(0, 24)
        Me.tblFieldPicker.Margin = New System.Windows.Forms.Padding(0)
        Me.tblFieldPicker.Name = "tblFieldPicker"
        Me.tblFieldPicker.RowCount = 1
        Me.tblFieldPicker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFieldPicker.Size = New System.Drawing.Size(682, 27)
        Me.tblFieldPicker.TabIndex = 2
        '
        'ddCompareToValue
        '
        Me.ddCompareToValue.Dock = System.Windows.Forms.DockStyle.Top
        Me.ddCompareToValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCompareToValue.FormattingEnabled = True
        Me.ddCompareToValue.Location = New System.Drawing.Point(245, 3)
        Me.ddCompareToValue.Name = "ddCompareToValue"
        Me.ddCompareToValue.Size = New System.Drawing.Size(434, 21)
        Me.ddCompareToValue.TabIndex = 2
        '
        'ddOperator
        '
        Me.ddOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddOperator.FormattingEnabled = True
        Me.ddOperator.Items.AddRange(New Object() {"Equals", "Not Equal To"})
        Me.ddOperator.Location = New System.Drawing.Point(139, 3)
        Me.ddOperator.Name = "ddOperator"
        Me.ddOperator.Size = New System.Drawing.Size(100, 21)
        Me.ddOperator.TabIndex = 1
        '
        'ddFieldName
        '
        Me.ddFieldName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddFieldName.FormattingEnabled = True
        Me.ddFieldName.Items.AddRange(New Object() {"Official", "Office"})
        Me.ddFieldName.Location = New System.Drawing.Point(3, 3)
        Me.ddFieldName.Name = "ddFieldName"
        Me.ddFieldName.Size = New System.Drawing.Size(130, 21)
        Me.ddFieldName.TabIndex = 0
        '
        'pnlAddRemoveBtns
        '
        Me.pnlAddRemoveBtns.AutoSize = True
        Me.pnlAddRemoveBtns.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAddRemoveBtns.Controls.Add(Me.btnAdd)
        Me.pnlAddRemoveBtns.Controls.Add(Me.btnRemove)
        Me.pnlAddRemoveBtns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAddRemoveBtns.Location = New System.Drawing.Point(0, 51)
        Me.pnlAddRemoveBtns.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAddRemoveBtns.Name = "pnlAddRemoveBtns"
        Me.pnlAddRemoveBtns.Size = New System.Drawing.Size(682, 29)
        Me.pnlAddRemoveBtns.TabIndex = 3
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(3, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(84, 3)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'lblLoading
        '
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(8, 10)
        Me.lblLoading.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(54, 13)
        Me.lblLoading.TabIndex = 1
        Me.lblLoading.Text = "Loading..."
        Me.lblLoading.Visible = False
        '
        'tblMain
        '
        Me.tblMain.AutoScroll = True
        Me.tblMain.AutoSize = True
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.lblLoading, 0, 0)
        Me.tblMain.Controls.Add(Me.tblForm, 0, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(5)
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.Size = New System.Drawing.Size(692, 436)
        Me.tblMain.TabIndex = 2
        '
        'dsVoterVoiceParams
        '
        Me.dsVoterVoiceParams.DataSetName = "NewDataSet"
        Me.dsVoterVoiceParams.Tables.AddRange(New System.Data.DataTable() {Me.dtVoterVoiceParams})
        '
        'dtVoterVoiceParams
        '
        Me.dtVoterVoiceParams.Columns.AddRange(New System.Data.DataColumn() {Me.dataColFieldName, Me.dataColOperator, Me.dataColValue, Me.dataColAndOr, Me.dataColDisplayValue})
        Me.dtVoterVoiceParams.TableName = "VoterVoiceParams"
        '
        'dataColFieldName
        '
        Me.dataColFieldName.Caption = "Field Name"
        Me.dataColFieldName.ColumnName = "FieldName"
        Me.dataColFieldName.DefaultValue = ""
        '
        'dataColOperator
        '
        Me.dataColOperator.Caption = "Operator"
        Me.dataColOperator.ColumnName = "Operator"
        Me.dataColOperator.DefaultValue = ""
        '
        'dataColValue
        '
        Me.dataColValue.Caption = "Value"
        Me.dataColValue.ColumnName = "Value"
        Me.dataColValue.DefaultValue = ""
        '
        'dataColAndOr
        '
        Me.dataColAndOr.Caption = "And/Or"
        Me.dataColAndOr.ColumnName = "AndOr"
        Me.dataColAndOr.DefaultValue = ""
        '
        'dgVoterVoiceParams
        '
        Me.dgVoterVoiceParams.AllowUserToAddRows = False
        Me.dgVoterVoiceParams.AllowUserToDeleteRows = False
        Me.dgVoterVoiceParams.AllowUserToResizeRows = False
        Me.dgVoterVoiceParams.AutoGenerateColumns = False
        Me.dgVoterVoiceParams.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgVoterVoiceParams.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFieldName, Me.colOperator, Me.colDisplayValue, Me.colValue, Me.colAndOr})
        Me.dgVoterVoiceParams.DataMember = "VoterVoiceParams"
        Me.dgVoterVoiceParams.DataSource = Me.dsVoterVoiceParams
        Me.dgVoterVoiceParams.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgVoterVoiceParams.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgVoterVoiceParams.Location = New System.Drawing.Point(3, 83)
        Me.dgVoterVoiceParams.MultiSelect = False
        Me.dgVoterVoiceParams.Name = "dgVoterVoiceParams"
        Me.dgVoterVoiceParams.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgVoterVoiceParams.Size = New System.Drawing.Size(676, 322)
        Me.dgVoterVoiceParams.TabIndex = 4
        '
        'dataColDisplayValue
        '
        Me.dataColDisplayValue.Caption = "Display Value"
        Me.dataColDisplayValue.ColumnName = "DisplayValue"
        Me.dataColDisplayValue.DefaultValue = ""
        '
        'colFieldName
        '
        Me.colFieldName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFieldName.DataPropertyName = "FieldName"
        Me.colFieldName.FillWeight = 15.0!
        Me.colFieldName.HeaderText = "VoterVoice Field"
        Me.colFieldName.Name = "colFieldName"
        Me.colFieldName.ReadOnly = True
        '
        'colOperator
        '
        Me.colOperator.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOperator.DataPropertyName = "Operator"
        Me.colOperator.FillWeight = 15.0!
        Me.colOperator.HeaderText = "Operator"
        Me.colOperator.Name = "colOperator"
        Me.colOperator.ReadOnly = True
        '
        'colDisplayValue
        '
        Me.colDisplayValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDisplayValue.DataPropertyName = "DisplayValue"
        Me.colDisplayValue.FillWeight = 30.0!
        Me.colDisplayValue.HeaderText = "Display Value"
        Me.colDisplayValue.Name = "colDisplayValue"
        Me.colDisplayValue.ReadOnly = True
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValue.DataPropertyName = "Value"
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.Visible = False
        '
        'colAndOr
        '
        Me.colAndOr.AutoComplete = False
        Me.colAndOr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAndOr.DataPropertyName = "AndOr"
        Me.colAndOr.DisplayStyleForCurrentCellOnly = True
        Me.colAndOr.FillWeight = 40.0!
        Me.colAndOr.HeaderText = "And/Or"
        Me.colAndOr.Items.AddRange(New Object() {"AND", "OR"})
        Me.colAndOr.Name = "colAndOr"
        Me.colAndOr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAndOr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ucProfileSelectorVoterVoiceTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.tblMain)
        Me.Name = "ucProfileSelectorVoterVoiceTab"
        Me.Size = New System.Drawing.Size(692, 436)
        Me.tblForm.ResumeLayout(False)
        Me.tblForm.PerformLayout()
        Me.tblFieldPicker.ResumeLayout(False)
        Me.pnlAddRemoveBtns.ResumeLayout(False)
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        CType(Me.dsVoterVoiceParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVoterVoiceParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgVoterVoiceParams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblForm As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblVoterVoiceField As System.Windows.Forms.Label
    Friend WithEvents ddFieldName As System.Windows.Forms.ComboBox
    Friend WithEvents ddOperator As System.Windows.Forms.ComboBox
    Friend WithEvents ddCompareToValue As System.Windows.Forms.ComboBox
    Friend WithEvents tblFieldPicker As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlAddRemoveBtns As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents dgVoterVoiceParams As System.Windows.Forms.DataGridView
    Friend WithEvents dsVoterVoiceParams As System.Data.DataSet
    Friend WithEvents dtVoterVoiceParams As System.Data.DataTable
    Friend WithEvents dataColFieldName As System.Data.DataColumn
    Friend WithEvents dataColOperator As System.Data.DataColumn
    Friend WithEvents dataColValue As System.Data.DataColumn
    Friend WithEvents dataColAndOr As System.Data.DataColumn
    Friend WithEvents dataColDisplayValue As System.Data.DataColumn
    Friend WithEvents colFieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOperator As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAndOr As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
