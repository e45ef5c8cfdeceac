<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEmailManagement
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
        Me.emailDataGrid = New System.Windows.Forms.DataGridView()
        Me.deleteColumn = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.saveColumn = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.primaryColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.emailColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emailTypeColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.hiddenEmailId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAddRow = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.emailManagementLabel = New System.Windows.Forms.Label()
        CType(Me.emailDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'emailDataGrid
        '
        Me.emailDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.emailDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.deleteColumn, Me.saveColumn, Me.primaryColumn, Me.emailColumn, Me.emailTypeColumn, Me.hiddenEmailId})
        Me.emailDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.emailDataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.emailDataGrid.Location = New System.Drawing.Point(0, 53)
        Me.emailDataGrid.Name = "emailDataGrid"
        Me.emailDataGrid.Size = New System.Drawing.Size(500, 447)
        Me.emailDataGrid.TabIndex = 3
        '
        'deleteColumn
        '
        Me.deleteColumn.HeaderText = ""
        Me.deleteColumn.MinimumWidth = 55
        Me.deleteColumn.Name = "deleteColumn"
        Me.deleteColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deleteColumn.Text = "Delete"
        Me.deleteColumn.UseColumnTextForLinkValue = True
        Me.deleteColumn.Width = 55
        '
        'saveColumn
        '
        Me.saveColumn.HeaderText = ""
        Me.saveColumn.MinimumWidth = 55
        Me.saveColumn.Name = "saveColumn"
        Me.saveColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.saveColumn.Text = "Save"
        Me.saveColumn.UseColumnTextForLinkValue = True
        Me.saveColumn.Visible = False
        Me.saveColumn.Width = 55
        '
        'primaryColumn
        '
        Me.primaryColumn.DataPropertyName = "IsPrimary"
        Me.primaryColumn.HeaderText = "Primary"
        Me.primaryColumn.Name = "primaryColumn"
        Me.primaryColumn.Width = 91
        '
        'emailColumn
        '
        Me.emailColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.emailColumn.DataPropertyName = "EmailAddress"
        Me.emailColumn.HeaderText = "Email"
        Me.emailColumn.Name = "emailColumn"
        Me.emailColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'emailTypeColumn
        '
        Me.emailTypeColumn.HeaderText = "Type of Email"
        Me.emailTypeColumn.Name = "emailTypeColumn"
        '
        'hiddenEmailId
        '
        Me.hiddenEmailId.DataPropertyName = "ProfileEmailAddressID"
        Me.hiddenEmailId.HeaderText = ""
        Me.hiddenEmailId.Name = "hiddenEmailId"
        Me.hiddenEmailId.ReadOnly = True
        Me.hiddenEmailId.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAddRow)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.emailManagementLabel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Panel1.Size = New System.Drawing.Size(500, 53)
        Me.Panel1.TabIndex = 4
        '
        'cmdAddRow
        '
        Me.cmdAddRow.Location = New System.Drawing.Point(3, 25)
        Me.cmdAddRow.Name = "cmdAddRow"
        Me.cmdAddRow.Size = New System.Drawing.Size(103, 23)
        Me.cmdAddRow.TabIndex = 7
        Me.cmdAddRow.Text = "Add New Email"
        Me.cmdAddRow.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(108, 25)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'emailManagementLabel
        '
        Me.emailManagementLabel.AutoSize = True
        Me.emailManagementLabel.Location = New System.Drawing.Point(0, 5)
        Me.emailManagementLabel.Name = "emailManagementLabel"
        Me.emailManagementLabel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.emailManagementLabel.Size = New System.Drawing.Size(119, 18)
        Me.emailManagementLabel.TabIndex = 5
        Me.emailManagementLabel.Text = "EMAIL MANAGEMENT"
        '
        'ucEmailManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.emailDataGrid)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ucEmailManagement"
        Me.Size = New System.Drawing.Size(500, 500)
        CType(Me.emailDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents emailDataGrid As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents emailManagementLabel As Label
    Friend WithEvents deleteColumn As DataGridViewLinkColumn
    Friend WithEvents saveColumn As DataGridViewLinkColumn
    Friend WithEvents primaryColumn As DataGridViewCheckBoxColumn
    Friend WithEvents emailColumn As DataGridViewTextBoxColumn
    Friend WithEvents emailTypeColumn As DataGridViewComboBoxColumn
    Friend WithEvents hiddenEmailId As DataGridViewTextBoxColumn
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdAddRow As Button
End Class
