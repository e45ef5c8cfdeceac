<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSummaryStatistics
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ddSummaryOperation As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddFieldToCalculate As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSelectProfiles As System.Windows.Forms.Button
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents lstProfileIDs As System.Windows.Forms.ListBox
    Friend WithEvents dsSummaryOperations As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents dsFieldsToCalculate As System.Data.DataSet
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents Column2 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgResults As Xceed.Grid.GridControl
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lstBillingIDs As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSelectBillingItems As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSummaryStatistics))
        Me.ddSummaryOperation = New System.Windows.Forms.ComboBox()
        Me.dsSummaryOperations = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddFieldToCalculate = New System.Windows.Forms.ComboBox()
        Me.dsFieldsToCalculate = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.cmdSelectProfiles = New System.Windows.Forms.Button()
        Me.dgResults = New Xceed.Grid.GridControl()
        Me.Column1 = New Xceed.Grid.Column()
        Me.Column2 = New Xceed.Grid.Column()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.lstProfileIDs = New System.Windows.Forms.ListBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lstBillingIDs = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSelectBillingItems = New System.Windows.Forms.Button()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        CType(Me.dsSummaryOperations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsFieldsToCalculate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddSummaryOperation
        '
        Me.ddSummaryOperation.DataSource = Me.dsSummaryOperations
        Me.ddSummaryOperation.DisplayMember = "Table1.Column1"
        Me.ddSummaryOperation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSummaryOperation.Location = New System.Drawing.Point(16, 64)
        Me.ddSummaryOperation.Name = "ddSummaryOperation"
        Me.ddSummaryOperation.Size = New System.Drawing.Size(216, 22)
        Me.ddSummaryOperation.TabIndex = 0
        Me.ddSummaryOperation.ValueMember = "Table1.Column2"
        '
        'dsSummaryOperations
        '
        Me.dsSummaryOperations.DataSetName = "NewDataSet"
        Me.dsSummaryOperations.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsSummaryOperations.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Column1"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Column2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Summary Operation"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "SUMMARY STATISTICS"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(248, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Field To Calculate"
        '
        'ddFieldToCalculate
        '
        Me.ddFieldToCalculate.DataSource = Me.dsFieldsToCalculate
        Me.ddFieldToCalculate.DisplayMember = "Table1.Column1"
        Me.ddFieldToCalculate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddFieldToCalculate.Location = New System.Drawing.Point(248, 64)
        Me.ddFieldToCalculate.Name = "ddFieldToCalculate"
        Me.ddFieldToCalculate.Size = New System.Drawing.Size(216, 22)
        Me.ddFieldToCalculate.TabIndex = 3
        Me.ddFieldToCalculate.ValueMember = "Table1.Column2"
        '
        'dsFieldsToCalculate
        '
        Me.dsFieldsToCalculate.DataSetName = "NewDataSet"
        Me.dsFieldsToCalculate.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsFieldsToCalculate.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Column1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Column2"
        '
        'cmdSelectProfiles
        '
        Me.cmdSelectProfiles.Location = New System.Drawing.Point(8, 24)
        Me.cmdSelectProfiles.Name = "cmdSelectProfiles"
        Me.cmdSelectProfiles.Size = New System.Drawing.Size(200, 23)
        Me.cmdSelectProfiles.TabIndex = 5
        Me.cmdSelectProfiles.Text = "Select Profiles ..."
        '
        'dgResults
        '
        Me.dgResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgResults.Columns.Add(Me.Column1)
        Me.dgResults.Columns.Add(Me.Column2)
        Me.dgResults.ContextMenu = Me.ContextMenu1
        Me.dgResults.DataRowTemplate = Me.dataRowTemplate1
        Me.dgResults.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgResults.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgResults.Location = New System.Drawing.Point(16, 192)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.Size = New System.Drawing.Size(712, 304)
        Me.dgResults.TabIndex = 6
        '
        'Column1
        '
        Me.Column1.Title = "Operation"
        Me.Column1.VisibleIndex = 0
        Me.Column1.Width = 235
        Me.Column1.Initialize("Column1", GetType(String))
        '
        'Column2
        '
        Me.Column2.HorizontalAlignment = CType(2, Xceed.Grid.HorizontalAlignment)
        Me.Column2.Title = "Value"
        Me.Column2.VisibleIndex = 1
        Me.Column2.Width = 255
        Me.Column2.Initialize("Column2", GetType(String))
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Clear Grid"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column2)
        Me.celldataRowTemplate1Column1.Initialize("Column1")
        Me.celldataRowTemplate1Column2.Initialize("Column2")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column2)
        Me.cellColumnManagerRow1Column1.Initialize("Column1")
        Me.cellColumnManagerRow1Column2.Initialize("Column2")
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(16, 168)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(128, 23)
        Me.cmdCalculate.TabIndex = 7
        Me.cmdCalculate.Text = "Calculate"
        '
        'lstProfileIDs
        '
        Me.lstProfileIDs.ItemHeight = 14
        Me.lstProfileIDs.Location = New System.Drawing.Point(600, 24)
        Me.lstProfileIDs.Name = "lstProfileIDs"
        Me.lstProfileIDs.Size = New System.Drawing.Size(120, 60)
        Me.lstProfileIDs.TabIndex = 8
        Me.lstProfileIDs.Visible = False
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'lstBillingIDs
        '
        Me.lstBillingIDs.ItemHeight = 14
        Me.lstBillingIDs.Location = New System.Drawing.Point(600, 96)
        Me.lstBillingIDs.Name = "lstBillingIDs"
        Me.lstBillingIDs.Size = New System.Drawing.Size(120, 60)
        Me.lstBillingIDs.TabIndex = 9
        Me.lstBillingIDs.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSelectBillingItems)
        Me.GroupBox1.Controls.Add(Me.cmdSelectProfiles)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'cmdSelectBillingItems
        '
        Me.cmdSelectBillingItems.Location = New System.Drawing.Point(232, 24)
        Me.cmdSelectBillingItems.Name = "cmdSelectBillingItems"
        Me.cmdSelectBillingItems.Size = New System.Drawing.Size(200, 23)
        Me.cmdSelectBillingItems.TabIndex = 6
        Me.cmdSelectBillingItems.Text = "Select Billing Items ..."
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(704, 168)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 30
        '
        'frmSummaryStatistics
        '
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstBillingIDs)
        Me.Controls.Add(Me.lstProfileIDs)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddFieldToCalculate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddSummaryOperation)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSummaryStatistics"
        Me.Text = "Summary Statistics"
        CType(Me.dsSummaryOperations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsFieldsToCalculate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
