<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriceList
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
        Me.dgPrices = New Xceed.Grid.GridControl()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colProduct = New Xceed.Grid.DataBoundColumn()
        Me.colPrice = New Xceed.Grid.DataBoundColumn()
        Me.colRenewalPrice = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Product = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Price = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RenewalPrice = New Xceed.Grid.DataCell()
        Me.dsPrices = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Product = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Price = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RenewalPrice = New Xceed.Grid.ColumnManagerCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daPrices = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.dgPrices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsPrices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgPrices
        '
        Me.dgPrices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgPrices.Columns.Add(Me.colItemNum)
        Me.dgPrices.Columns.Add(Me.colProduct)
        Me.dgPrices.Columns.Add(Me.colPrice)
        Me.dgPrices.Columns.Add(Me.colRenewalPrice)
        Me.dgPrices.DataMember = "Table1"
        Me.dgPrices.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPrices.DataSource = Me.dsPrices
        Me.dgPrices.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPrices.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPrices.Location = New System.Drawing.Point(12, 28)
        Me.dgPrices.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgPrices.Name = "dgPrices"
        Me.dgPrices.ReadOnly = True
        Me.dgPrices.Size = New System.Drawing.Size(456, 479)
        Me.dgPrices.TabIndex = 0
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 0
        Me.colItemNum.Width = 19
        Me.colItemNum.Initialize("ItemNum")
        '
        'colProduct
        '
        Me.colProduct.Title = "Product"
        Me.colProduct.VisibleIndex = 1
        Me.colProduct.Width = 200
        Me.colProduct.Initialize("Product")
        '
        'colPrice
        '
        Me.colPrice.FormatSpecifier = "c"
        Me.colPrice.Title = "Price"
        Me.colPrice.VisibleIndex = 2
        Me.colPrice.Width = 115
        Me.colPrice.Initialize("Price")
        '
        'colRenewalPrice
        '
        Me.colRenewalPrice.FormatSpecifier = "c"
        Me.colRenewalPrice.Title = "Renewal Price"
        Me.colRenewalPrice.VisibleIndex = 3
        Me.colRenewalPrice.Initialize("RenewalPrice")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Product)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Price)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RenewalPrice)
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1Product
        '
        Me.celldataRowTemplate1Product.Initialize("Product")
        '
        'celldataRowTemplate1Price
        '
        Me.celldataRowTemplate1Price.Initialize("Price")
        '
        'celldataRowTemplate1RenewalPrice
        '
        Me.celldataRowTemplate1RenewalPrice.Initialize("RenewalPrice")
        '
        'dsPrices
        '
        Me.dsPrices.DataSetName = "NewDataSet"
        Me.dsPrices.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Product"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Price"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "RenewalPrice"
        Me.DataColumn3.DataType = GetType(Double)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ItemNum"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Product)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Price)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RenewalPrice)
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1Product
        '
        Me.cellColumnManagerRow1Product.Initialize("Product")
        '
        'cellColumnManagerRow1Price
        '
        Me.cellColumnManagerRow1Price.Initialize("Price")
        '
        'cellColumnManagerRow1RenewalPrice
        '
        Me.cellColumnManagerRow1RenewalPrice.Initialize("RenewalPrice")
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(13, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(108, 14)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Price List For:  "
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select ItemNum, ItemName from revenueItems"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daPrices
        '
        Me.daPrices.SelectCommand = Me.SqlSelectCommand1
        Me.daPrices.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(12, 513)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmPriceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 542)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dgPrices)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmPriceList"
        Me.Text = "Price List"
        CType(Me.dgPrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsPrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgPrices As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dsPrices As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProduct As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Product As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Price As Xceed.Grid.DataCell
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Product As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Price As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daPrices As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdClose As Button
    Friend WithEvents colRenewalPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1RenewalPrice As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RenewalPrice As Xceed.Grid.ColumnManagerCell
End Class
