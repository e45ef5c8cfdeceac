<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebControlTagDialog
    Inherits Belbenix.WC_WindowsForm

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
        Me.ddWebControl = New System.Windows.Forms.ComboBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.dgProperties = New Xceed.Grid.GridControl()
        Me.colPropertyName = New Xceed.Grid.DataBoundColumn()
        Me.colPropertyType = New Xceed.Grid.DataBoundColumn()
        Me.colValue = New Xceed.Grid.DataBoundColumn()
        Me.ComboBoxEditor1 = New Xceed.Grid.Editors.ComboBoxEditor()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1PropertyName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PropertyType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Value = New Xceed.Grid.DataCell()
        Me.dsProperties = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1PropertyName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PropertyType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Value = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dgProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditor1.TemplateControl.DropDownControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddWebControl
        '
        Me.ddWebControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddWebControl.FormattingEnabled = True
        Me.ddWebControl.Location = New System.Drawing.Point(12, 26)
        Me.ddWebControl.Name = "ddWebControl"
        Me.ddWebControl.Size = New System.Drawing.Size(540, 22)
        Me.ddWebControl.TabIndex = 1
        '
        'cmdAccept
        '
        Me.cmdAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAccept.Location = New System.Drawing.Point(12, 413)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 2
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 413)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'dgProperties
        '
        Me.dgProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProperties.Columns.Add(Me.colPropertyName)
        Me.dgProperties.Columns.Add(Me.colPropertyType)
        Me.dgProperties.Columns.Add(Me.colValue)
        Me.dgProperties.DataMember = "Table1"
        Me.dgProperties.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProperties.DataSource = Me.dsProperties
        Me.dgProperties.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProperties.Location = New System.Drawing.Point(12, 68)
        Me.dgProperties.Name = "dgProperties"
        Me.dgProperties.Size = New System.Drawing.Size(540, 339)
        Me.dgProperties.TabIndex = 4
        '
        'colPropertyName
        '
        Me.colPropertyName.ReadOnly = True
        Me.colPropertyName.Title = "Property Name"
        Me.colPropertyName.VisibleIndex = 0
        Me.colPropertyName.Width = 294
        Me.colPropertyName.Initialize("PropertyName")
        '
        'colPropertyType
        '
        Me.colPropertyType.Title = "PropertyType"
        Me.colPropertyType.Visible = False
        Me.colPropertyType.VisibleIndex = 2
        Me.colPropertyType.Initialize("PropertyType")
        '
        'colValue
        '
        Me.colValue.CellEditorManager = Me.ComboBoxEditor1
        Me.colValue.Title = "Value"
        Me.colValue.VisibleIndex = 1
        Me.colValue.Width = 147
        Me.colValue.Initialize("Value")
        '
        'ComboBoxEditor1
        '
        Me.ComboBoxEditor1.TemplateControl.AllowFreeText = False
        Me.ComboBoxEditor1.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.ComboBoxEditor1.TemplateControl.Controls.Add(Me.ComboBoxEditor1.TemplateControl.TextBoxArea)
        Me.ComboBoxEditor1.TemplateControl.DropDownControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEditor1.TemplateControl.Name = ""
        Me.ComboBoxEditor1.TemplateControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PropertyName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PropertyType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Value)
        '
        'celldataRowTemplate1PropertyName
        '
        Me.celldataRowTemplate1PropertyName.Initialize("PropertyName")
        '
        'celldataRowTemplate1PropertyType
        '
        Me.celldataRowTemplate1PropertyType.Initialize("PropertyType")
        '
        'celldataRowTemplate1Value
        '
        Me.celldataRowTemplate1Value.Initialize("Value")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PropertyName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PropertyType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Value)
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
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Web Control:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Properties:"
        '
        'frmWebControlTagDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 448)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgProperties)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.ddWebControl)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebControlTagDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Control HTML Tag Builder"
        CType(Me.dgProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditor1.TemplateControl.DropDownControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddWebControl As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dgProperties As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dsProperties As DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents colPropertyName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPropertyType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colValue As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1PropertyName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PropertyType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Value As Xceed.Grid.DataCell
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents cellColumnManagerRow1PropertyName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PropertyType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Value As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ComboBoxEditor1 As Xceed.Grid.Editors.ComboBoxEditor
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
