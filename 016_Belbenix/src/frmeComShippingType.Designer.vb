<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeComShippingType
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
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ShippingTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ShippingTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colShippingTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colShippingType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.dsCodes = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "SHIPPING TYPES"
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
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(6, 36)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(193, 22)
        Me.txtCode.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(205, 36)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(242, 22)
        Me.txtDescr.TabIndex = 1
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(719, 36)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(110, 22)
        Me.txtID.TabIndex = 2
        Me.txtID.Text = "0"
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Shipping Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(716, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Shipping Type ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddRevenueItem)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(852, 73)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code:"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(453, 36)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(260, 22)
        Me.ddRevenueItem.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Revenue Item"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        '
        'celldataRowTemplate1ShippingTypeID
        '
        Me.celldataRowTemplate1ShippingTypeID.Initialize("ShippingTypeID")
        '
        'celldataRowTemplate1ShippingType
        '
        Me.celldataRowTemplate1ShippingType.Initialize("ShippingType")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        '
        'cellColumnManagerRow1ShippingTypeID
        '
        Me.cellColumnManagerRow1ShippingTypeID.Initialize("ShippingTypeID")
        '
        'cellColumnManagerRow1ShippingType
        '
        Me.cellColumnManagerRow1ShippingType.Initialize("ShippingType")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colShippingTypeID)
        Me.dgCodes.Columns.Add(Me.colShippingType)
        Me.dgCodes.Columns.Add(Me.colDescr)
        Me.dgCodes.Columns.Add(Me.colItemNum)
        Me.dgCodes.DataMember = "Table1"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(12, 146)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(885, 453)
        Me.dgCodes.TabIndex = 0
        '
        'colShippingTypeID
        '
        Me.colShippingTypeID.Title = "Shipping Type ID"
        Me.colShippingTypeID.VisibleIndex = 2
        Me.colShippingTypeID.Width = 178
        Me.colShippingTypeID.Initialize("ShippingTypeID")
        '
        'colShippingType
        '
        Me.colShippingType.Title = "Shipping Type"
        Me.colShippingType.VisibleIndex = 0
        Me.colShippingType.Width = 262
        Me.colShippingType.Initialize("ShippingType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 259
        Me.colDescr.Initialize("Descr")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Revenue Item Number"
        Me.colItemNum.VisibleIndex = 3
        Me.colItemNum.Width = 150
        Me.colItemNum.Initialize("ItemNum")
        '
        'dsCodes
        '
        Me.dsCodes.DataSetName = "NewDataSet"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsCodes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ShippingTypeID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ShippingType"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Descr"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ItemNum"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'frmeComShippingType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 611)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmeComShippingType"
        Me.ShowInTaskbar = False
        Me.Text = "Shipping Types"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label4 As Label
    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdDelete As Button
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdNew As Button
    Friend WithEvents txtCode As TextBox
    Friend WithEvents txtDescr As TextBox
    Friend WithEvents txtID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents ddRevenueItem As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dsCodes As DataSet
    Friend WithEvents celldataRowTemplate1ShippingTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShippingType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ShippingTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShippingType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colShippingTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShippingType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
End Class
