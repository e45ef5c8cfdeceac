<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebControlTagEditor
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
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.dsProperties = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.ddWebControl = New System.Windows.Forms.ComboBox()
        Me.dsWebControls = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.colPropertyName = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1PropertyName = New Xceed.Grid.DataCell()
        Me.colPropertyType = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1PropertyType = New Xceed.Grid.DataCell()
        Me.colValue = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1Value = New Xceed.Grid.DataCell()
        Me.dgProperties = New Xceed.Grid.GridControl()
        Me.colPropertyName1 = New Xceed.Grid.DataBoundColumn()
        Me.colPropertyType1 = New Xceed.Grid.DataBoundColumn()
        Me.colValue1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.DataCell2 = New Xceed.Grid.DataCell()
        Me.DataCell3 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1PropertyName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PropertyType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Value = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSelectedTag = New System.Windows.Forms.TextBox()
        Me.txtProposedTag = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkGetProposedHTML = New System.Windows.Forms.LinkLabel()
        CType(Me.dsProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebControls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAccept
        '
        Me.cmdAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAccept.Location = New System.Drawing.Point(13, 560)
        Me.cmdAccept.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(84, 25)
        Me.cmdAccept.TabIndex = 0
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(105, 560)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(82, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'dsProperties
        '
        Me.dsProperties.DataSetName = "NewDataSet"
        Me.dsProperties.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn3, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "PropertyName"
        Me.DataColumn1.ColumnName = "PropertyName"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "PropertyType"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Value"
        '
        'ColumnManagerRow1
        '
        '
        'ddWebControl
        '
        Me.ddWebControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddWebControl.DataSource = Me.dsWebControls
        Me.ddWebControl.DisplayMember = "Table1.HTMLTagID"
        Me.ddWebControl.FormattingEnabled = True
        Me.ddWebControl.Location = New System.Drawing.Point(12, 33)
        Me.ddWebControl.Name = "ddWebControl"
        Me.ddWebControl.Size = New System.Drawing.Size(503, 22)
        Me.ddWebControl.TabIndex = 2
        Me.ddWebControl.ValueMember = "Table1.URL"
        '
        'dsWebControls
        '
        Me.dsWebControls.DataSetName = "NewDataSet"
        Me.dsWebControls.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ControlName"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "URL"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "HTMLTag"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "HTMLTagID"
        '
        'colPropertyName
        '
        Me.colPropertyName.Title = "PropertyName"
        Me.colPropertyName.VisibleIndex = 0
        Me.colPropertyName.Initialize("PropertyName")
        '
        'celldataRowTemplate1PropertyName
        '
        '
        'colPropertyType
        '
        Me.colPropertyType.Title = "PropertyType"
        Me.colPropertyType.VisibleIndex = 1
        Me.colPropertyType.Initialize("PropertyType")
        '
        'celldataRowTemplate1PropertyType
        '
        '
        'colValue
        '
        Me.colValue.Title = "Value"
        Me.colValue.VisibleIndex = 2
        Me.colValue.Initialize("Value")
        '
        'celldataRowTemplate1Value
        '
        '
        'dgProperties
        '
        Me.dgProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProperties.Columns.Add(Me.colPropertyName1)
        Me.dgProperties.Columns.Add(Me.colPropertyType1)
        Me.dgProperties.Columns.Add(Me.colValue1)
        Me.dgProperties.DataMember = "Table1"
        Me.dgProperties.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProperties.DataSource = Me.dsProperties
        Me.dgProperties.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgProperties.Location = New System.Drawing.Point(13, 61)
        Me.dgProperties.Name = "dgProperties"
        Me.dgProperties.Size = New System.Drawing.Size(503, 353)
        Me.dgProperties.TabIndex = 5
        '
        'colPropertyName1
        '
        Me.colPropertyName1.Title = "Property Name"
        Me.colPropertyName1.VisibleIndex = 0
        Me.colPropertyName1.Width = 241
        Me.colPropertyName1.Initialize("PropertyName")
        '
        'colPropertyType1
        '
        Me.colPropertyType1.Title = "Property Type"
        Me.colPropertyType1.VisibleIndex = 1
        Me.colPropertyType1.Width = 121
        Me.colPropertyType1.Initialize("PropertyType")
        '
        'colValue1
        '
        Me.colValue1.Title = "Value"
        Me.colValue1.VisibleIndex = 2
        Me.colValue1.Initialize("Value")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.DataCell1)
        Me.dataRowTemplate1.Cells.Add(Me.DataCell2)
        Me.dataRowTemplate1.Cells.Add(Me.DataCell3)
        '
        'DataCell1
        '
        Me.DataCell1.Initialize("PropertyName")
        '
        'DataCell2
        '
        Me.DataCell2.Initialize("PropertyType")
        '
        'DataCell3
        '
        Me.DataCell3.Initialize("Value")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1PropertyName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1PropertyType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Value)
        '
        'cellColumnManagerRow1PropertyName
        '
        Me.cellColumnManagerRow1PropertyName.Initialize("PropertyName")
        '
        'cellColumnManagerRow1PropertyType
        '
        Me.cellColumnManagerRow1PropertyType.Initialize("PropertyType")
        '
        'cellColumnManagerRow1Value
        '
        Me.cellColumnManagerRow1Value.Initialize("Value")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select Web Control:"
        '
        'txtSelectedTag
        '
        Me.txtSelectedTag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSelectedTag.Location = New System.Drawing.Point(12, 434)
        Me.txtSelectedTag.Multiline = True
        Me.txtSelectedTag.Name = "txtSelectedTag"
        Me.txtSelectedTag.ReadOnly = True
        Me.txtSelectedTag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSelectedTag.Size = New System.Drawing.Size(503, 50)
        Me.txtSelectedTag.TabIndex = 7
        '
        'txtProposedTag
        '
        Me.txtProposedTag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProposedTag.Location = New System.Drawing.Point(11, 504)
        Me.txtProposedTag.Multiline = True
        Me.txtProposedTag.Name = "txtProposedTag"
        Me.txtProposedTag.ReadOnly = True
        Me.txtProposedTag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProposedTag.Size = New System.Drawing.Size(504, 50)
        Me.txtProposedTag.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 417)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Current HTML Tag:"
        '
        'lnkGetProposedHTML
        '
        Me.lnkGetProposedHTML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkGetProposedHTML.AutoSize = True
        Me.lnkGetProposedHTML.Location = New System.Drawing.Point(8, 487)
        Me.lnkGetProposedHTML.Name = "lnkGetProposedHTML"
        Me.lnkGetProposedHTML.Size = New System.Drawing.Size(162, 14)
        Me.lnkGetProposedHTML.TabIndex = 11
        Me.lnkGetProposedHTML.TabStop = True
        Me.lnkGetProposedHTML.Text = "Get Proposed HTML Tag:"
        '
        'frmWebControlTagEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 597)
        Me.Controls.Add(Me.lnkGetProposedHTML)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtProposedTag)
        Me.Controls.Add(Me.txtSelectedTag)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgProperties)
        Me.Controls.Add(Me.ddWebControl)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdAccept)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebControlTagEditor"
        Me.Text = "Edit Web Control"
        CType(Me.dsProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebControls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dsProperties As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents ddWebControl As System.Windows.Forms.ComboBox
    Friend WithEvents dsWebControls As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents colPropertyName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPropertyType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colValue As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1PropertyName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PropertyType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Value As Xceed.Grid.DataCell
    Friend WithEvents dgProperties As Xceed.Grid.GridControl
    Friend WithEvents colPropertyName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPropertyType1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colValue1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents DataCell1 As Xceed.Grid.DataCell
    Friend WithEvents DataCell2 As Xceed.Grid.DataCell
    Friend WithEvents DataCell3 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1PropertyName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PropertyType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Value As Xceed.Grid.ColumnManagerCell
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedTag As System.Windows.Forms.TextBox
    Friend WithEvents txtProposedTag As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkGetProposedHTML As System.Windows.Forms.LinkLabel

End Class
