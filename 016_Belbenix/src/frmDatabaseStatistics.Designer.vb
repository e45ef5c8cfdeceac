<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseStatistics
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
        Me.dsDBStats = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.dgDBStats = New Xceed.Grid.GridControl()
        Me.colRows = New Xceed.Grid.DataBoundColumn()
        Me.colDataSpaceUsed = New Xceed.Grid.DataBoundColumn()
        Me.colIndexSpaceUsed = New Xceed.Grid.DataBoundColumn()
        Me.colTableName = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Rows = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DataSpaceUsed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IndexSpaceUsed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TableName = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Rows = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DataSpaceUsed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IndexSpaceUsed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TableName = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dsDatabaseSize = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDataFileSize = New System.Windows.Forms.Label()
        Me.lblDatabaseLogFileSize = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotalSize = New System.Windows.Forms.Label()
        Me.lblWebsiteTotalSize = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblWebsiteLogFileSize = New System.Windows.Forms.Label()
        Me.lblWebsiteSize = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDatabaseTotalSize = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkGetSumary = New System.Windows.Forms.LinkLabel()
        Me.lnkGetDetail = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.dsDBStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDBStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsDatabaseSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsDBStats
        '
        Me.dsDBStats.DataSetName = "NewDataSet"
        Me.dsDBStats.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn12})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Rows"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "DataSpaceUsed"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "IndexSpaceUsed"
        Me.DataColumn3.DataType = GetType(Double)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "TableName"
        '
        'dgDBStats
        '
        Me.dgDBStats.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgDBStats.Columns.Add(Me.colRows)
        Me.dgDBStats.Columns.Add(Me.colDataSpaceUsed)
        Me.dgDBStats.Columns.Add(Me.colIndexSpaceUsed)
        Me.dgDBStats.Columns.Add(Me.colTableName)
        Me.dgDBStats.DataMember = "Table1"
        Me.dgDBStats.DataRowTemplate = Me.dataRowTemplate1
        Me.dgDBStats.DataSource = Me.dsDBStats
        Me.dgDBStats.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgDBStats.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgDBStats.Location = New System.Drawing.Point(12, 177)
        Me.dgDBStats.Name = "dgDBStats"
        Me.dgDBStats.ReadOnly = True
        Me.dgDBStats.Size = New System.Drawing.Size(850, 445)
        Me.dgDBStats.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.colDataSpaceUsed})
        Me.dgDBStats.TabIndex = 0
        '
        'colRows
        '
        Me.colRows.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRows.Title = "Rows"
        Me.colRows.VisibleIndex = 1
        Me.colRows.Width = 140
        Me.colRows.Initialize("Rows")
        '
        'colDataSpaceUsed
        '
        Me.colDataSpaceUsed.SortDirection = Xceed.Grid.SortDirection.Descending
        Me.colDataSpaceUsed.Title = "Data Space Used (gig)"
        Me.colDataSpaceUsed.VisibleIndex = 2
        Me.colDataSpaceUsed.Width = 222
        Me.colDataSpaceUsed.Initialize("DataSpaceUsed")
        '
        'colIndexSpaceUsed
        '
        Me.colIndexSpaceUsed.SortDirection = Xceed.Grid.SortDirection.None
        Me.colIndexSpaceUsed.Title = "Index Space Used (gig)"
        Me.colIndexSpaceUsed.VisibleIndex = 3
        Me.colIndexSpaceUsed.Width = 229
        Me.colIndexSpaceUsed.Initialize("IndexSpaceUsed")
        '
        'colTableName
        '
        Me.colTableName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTableName.Title = "Table Name"
        Me.colTableName.VisibleIndex = 0
        Me.colTableName.Width = 217
        Me.colTableName.Initialize("TableName")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Rows)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DataSpaceUsed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IndexSpaceUsed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TableName)
        '
        'celldataRowTemplate1Rows
        '
        Me.celldataRowTemplate1Rows.Initialize("Rows")
        '
        'celldataRowTemplate1DataSpaceUsed
        '
        Me.celldataRowTemplate1DataSpaceUsed.Initialize("DataSpaceUsed")
        '
        'celldataRowTemplate1IndexSpaceUsed
        '
        Me.celldataRowTemplate1IndexSpaceUsed.Initialize("IndexSpaceUsed")
        '
        'celldataRowTemplate1TableName
        '
        Me.celldataRowTemplate1TableName.Initialize("TableName")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Rows)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DataSpaceUsed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IndexSpaceUsed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TableName)
        '
        'cellColumnManagerRow1Rows
        '
        Me.cellColumnManagerRow1Rows.Initialize("Rows")
        '
        'cellColumnManagerRow1DataSpaceUsed
        '
        Me.cellColumnManagerRow1DataSpaceUsed.Initialize("DataSpaceUsed")
        '
        'cellColumnManagerRow1IndexSpaceUsed
        '
        Me.cellColumnManagerRow1IndexSpaceUsed.Initialize("IndexSpaceUsed")
        '
        'cellColumnManagerRow1TableName
        '
        Me.cellColumnManagerRow1TableName.Initialize("TableName")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Database Table Details:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data File Size:"
        '
        'dsDatabaseSize
        '
        Me.dsDatabaseSize.DataSetName = "NewDataSet"
        Me.dsDatabaseSize.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "name"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "fileid"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "filename"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "filegroup"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "size"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "maxsize"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "growth"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "usage"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Log File Size:"
        '
        'lblDataFileSize
        '
        Me.lblDataFileSize.AutoSize = True
        Me.lblDataFileSize.Location = New System.Drawing.Point(181, 75)
        Me.lblDataFileSize.Name = "lblDataFileSize"
        Me.lblDataFileSize.Size = New System.Drawing.Size(16, 16)
        Me.lblDataFileSize.TabIndex = 4
        Me.lblDataFileSize.Text = "0"
        '
        'lblDatabaseLogFileSize
        '
        Me.lblDatabaseLogFileSize.AutoSize = True
        Me.lblDatabaseLogFileSize.Location = New System.Drawing.Point(181, 100)
        Me.lblDatabaseLogFileSize.Name = "lblDatabaseLogFileSize"
        Me.lblDatabaseLogFileSize.Size = New System.Drawing.Size(16, 16)
        Me.lblDatabaseLogFileSize.TabIndex = 5
        Me.lblDatabaseLogFileSize.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Total Database Size:"
        '
        'lblTotalSize
        '
        Me.lblTotalSize.AutoSize = True
        Me.lblTotalSize.Location = New System.Drawing.Point(700, 127)
        Me.lblTotalSize.Name = "lblTotalSize"
        Me.lblTotalSize.Size = New System.Drawing.Size(16, 16)
        Me.lblTotalSize.TabIndex = 7
        Me.lblTotalSize.Text = "0"
        '
        'lblWebsiteTotalSize
        '
        Me.lblWebsiteTotalSize.AutoSize = True
        Me.lblWebsiteTotalSize.Location = New System.Drawing.Point(452, 127)
        Me.lblWebsiteTotalSize.Name = "lblWebsiteTotalSize"
        Me.lblWebsiteTotalSize.Size = New System.Drawing.Size(16, 16)
        Me.lblWebsiteTotalSize.TabIndex = 13
        Me.lblWebsiteTotalSize.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(286, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Total Website Size:"
        '
        'lblWebsiteLogFileSize
        '
        Me.lblWebsiteLogFileSize.AutoSize = True
        Me.lblWebsiteLogFileSize.Location = New System.Drawing.Point(452, 100)
        Me.lblWebsiteLogFileSize.Name = "lblWebsiteLogFileSize"
        Me.lblWebsiteLogFileSize.Size = New System.Drawing.Size(16, 16)
        Me.lblWebsiteLogFileSize.TabIndex = 11
        Me.lblWebsiteLogFileSize.Text = "0"
        '
        'lblWebsiteSize
        '
        Me.lblWebsiteSize.AutoSize = True
        Me.lblWebsiteSize.Location = New System.Drawing.Point(452, 75)
        Me.lblWebsiteSize.Name = "lblWebsiteSize"
        Me.lblWebsiteSize.Size = New System.Drawing.Size(16, 16)
        Me.lblWebsiteSize.TabIndex = 10
        Me.lblWebsiteSize.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(286, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Log File Size:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Website Size:"
        '
        'lblDatabaseTotalSize
        '
        Me.lblDatabaseTotalSize.AutoSize = True
        Me.lblDatabaseTotalSize.Location = New System.Drawing.Point(181, 127)
        Me.lblDatabaseTotalSize.Name = "lblDatabaseTotalSize"
        Me.lblDatabaseTotalSize.Size = New System.Drawing.Size(16, 16)
        Me.lblDatabaseTotalSize.TabIndex = 14
        Me.lblDatabaseTotalSize.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(614, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Total Size:"
        '
        'lnkGetSumary
        '
        Me.lnkGetSumary.AutoSize = True
        Me.lnkGetSumary.Location = New System.Drawing.Point(15, 36)
        Me.lnkGetSumary.Name = "lnkGetSumary"
        Me.lnkGetSumary.Size = New System.Drawing.Size(189, 16)
        Me.lnkGetSumary.TabIndex = 16
        Me.lnkGetSumary.TabStop = True
        Me.lnkGetSumary.Text = "Get Storage Summary Data"
        '
        'lnkGetDetail
        '
        Me.lnkGetDetail.AutoSize = True
        Me.lnkGetDetail.Location = New System.Drawing.Point(234, 36)
        Me.lnkGetDetail.Name = "lnkGetDetail"
        Me.lnkGetDetail.Size = New System.Drawing.Size(217, 16)
        Me.lnkGetDetail.TabIndex = 17
        Me.lnkGetDetail.TabStop = True
        Me.lnkGetDetail.Text = "Get Database Table Detail Data"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(213, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 16)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "|"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Storage Metrics:"
        '
        'frmDatabaseStatistics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 634)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lnkGetDetail)
        Me.Controls.Add(Me.lnkGetSumary)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDatabaseTotalSize)
        Me.Controls.Add(Me.lblWebsiteTotalSize)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblWebsiteLogFileSize)
        Me.Controls.Add(Me.lblWebsiteSize)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblTotalSize)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblDatabaseLogFileSize)
        Me.Controls.Add(Me.lblDataFileSize)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgDBStats)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDatabaseStatistics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Storage Metrics"
        CType(Me.dsDBStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDBStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsDatabaseSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dsDBStats As System.Data.DataSet
    Friend WithEvents dgDBStats As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dsDatabaseSize As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDataFileSize As System.Windows.Forms.Label
    Friend WithEvents lblDatabaseLogFileSize As System.Windows.Forms.Label
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents colRows As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDataSpaceUsed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIndexSpaceUsed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTableName As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Rows As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DataSpaceUsed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1IndexSpaceUsed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TableName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Rows As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DataSpaceUsed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1IndexSpaceUsed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TableName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSize As System.Windows.Forms.Label
    Friend WithEvents lblWebsiteTotalSize As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblWebsiteLogFileSize As System.Windows.Forms.Label
    Friend WithEvents lblWebsiteSize As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDatabaseTotalSize As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkGetSumary As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkGetDetail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
