<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostCenter
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtCostCenterID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1CostCenterID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToName = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1CostCenterID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToName = New Xceed.Grid.ColumnManagerCell()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colCostCenterID = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToName = New Xceed.Grid.DataBoundColumn()
        Me.dsCostCenter = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCostCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "COST CENTERS"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(174, 38)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(255, 38)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 6
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(93, 38)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(12, 38)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(6, 36)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(389, 22)
        Me.txtTitle.TabIndex = 0
        '
        'txtCostCenterID
        '
        Me.txtCostCenterID.Location = New System.Drawing.Point(664, 36)
        Me.txtCostCenterID.Name = "txtCostCenterID"
        Me.txtCostCenterID.ReadOnly = True
        Me.txtCostCenterID.Size = New System.Drawing.Size(98, 22)
        Me.txtCostCenterID.TabIndex = 2
        Me.txtCostCenterID.Text = "0"
        Me.txtCostCenterID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Title"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(398, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "AssignedTo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(661, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Cost Center ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddAssignedTo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCostCenterID)
        Me.GroupBox1.Controls.Add(Me.txtTitle)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(768, 73)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Cost Center:"
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.FormattingEnabled = True
        Me.ddAssignedTo.Location = New System.Drawing.Point(401, 36)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(254, 22)
        Me.ddAssignedTo.TabIndex = 6
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CostCenterID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToName)
        '
        'celldataRowTemplate1CostCenterID
        '
        Me.celldataRowTemplate1CostCenterID.Initialize("CostCenterID")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1AssignedToName
        '
        Me.celldataRowTemplate1AssignedToName.Initialize("AssignedToName")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CostCenterID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToName)
        '
        'cellColumnManagerRow1CostCenterID
        '
        Me.cellColumnManagerRow1CostCenterID.Initialize("CostCenterID")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1AssignedToName
        '
        Me.cellColumnManagerRow1AssignedToName.Initialize("AssignedToName")
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colCostCenterID)
        Me.dgCodes.Columns.Add(Me.colTitle)
        Me.dgCodes.Columns.Add(Me.colAssignedTo)
        Me.dgCodes.Columns.Add(Me.colAssignedToName)
        Me.dgCodes.DataMember = "Table1"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.dsCostCenter
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(12, 146)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(768, 404)
        Me.dgCodes.TabIndex = 0
        '
        'colCostCenterID
        '
        Me.colCostCenterID.Title = "Cost Center ID"
        Me.colCostCenterID.VisibleIndex = 2
        Me.colCostCenterID.Initialize("CostCenterID")
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 0
        Me.colTitle.Width = 368
        Me.colTitle.Initialize("Title")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "Assigned To"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 3
        Me.colAssignedTo.Width = 100
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colAssignedToName
        '
        Me.colAssignedToName.Title = "AssignedToName"
        Me.colAssignedToName.Visible = True
        Me.colAssignedToName.VisibleIndex = 1
        Me.colAssignedToName.Width = 215
        Me.colAssignedToName.Initialize("AssignedToName")
        '
        'dsCostCenter
        '
        Me.dsCostCenter.DataSetName = "NewDataSet"
        Me.dsCostCenter.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "CostCenterID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Title"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "AssignedTo"
        Me.DataColumn3.DataType = GetType(Integer)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "AssignedToName"
        '
        'frmCostCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 562)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCostCenter"
        Me.ShowInTaskbar = False
        Me.Text = "Cost Centers"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCostCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtCostCenterID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents dsCostCenter As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents celldataRowTemplate1CostCenterID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedToName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CostCenterID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colCostCenterID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToName As Xceed.Grid.DataBoundColumn
End Class
