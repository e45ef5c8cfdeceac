<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataDictionary
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents dgDataDictionary As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents daDataDictionary As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsDataDictionary1 As Belbenix.dsDataDictionary
    Friend WithEvents colname As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1name As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1name As Xceed.Grid.DataCell
    Friend WithEvents colColumnName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ColumnName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ColumnName As Xceed.Grid.DataCell
    Friend WithEvents colColumnType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ColumnType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ColumnType As Xceed.Grid.DataCell
    Friend WithEvents collength As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1length As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1length As Xceed.Grid.DataCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ddTables As System.Windows.Forms.ComboBox
    Friend WithEvents lstTables As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataDictionary))
        Me.dgDataDictionary = New Xceed.Grid.GridControl()
        Me.colname = New Xceed.Grid.DataBoundColumn()
        Me.colColumnName = New Xceed.Grid.DataBoundColumn()
        Me.colColumnType = New Xceed.Grid.DataBoundColumn()
        Me.collength = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1name = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ColumnName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ColumnType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1length = New Xceed.Grid.DataCell()
        Me.DsDataDictionary1 = New Belbenix.dsDataDictionary()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1name = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ColumnName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ColumnType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1length = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.daDataDictionary = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ddTables = New System.Windows.Forms.ComboBox()
        Me.lstTables = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        CType(Me.dgDataDictionary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDataDictionary1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgDataDictionary
        '
        Me.dgDataDictionary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgDataDictionary.Columns.Add(Me.colname)
        Me.dgDataDictionary.Columns.Add(Me.colColumnName)
        Me.dgDataDictionary.Columns.Add(Me.colColumnType)
        Me.dgDataDictionary.Columns.Add(Me.collength)
        Me.dgDataDictionary.ContextMenu = Me.ContextMenu1
        Me.dgDataDictionary.DataMember = "sysobjects"
        Me.dgDataDictionary.DataRowTemplate = Me.dataRowTemplate1
        Me.dgDataDictionary.DataSource = Me.DsDataDictionary1
        Me.dgDataDictionary.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgDataDictionary.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgDataDictionary.Location = New System.Drawing.Point(8, 160)
        Me.dgDataDictionary.Name = "dgDataDictionary"
        Me.dgDataDictionary.Size = New System.Drawing.Size(760, 376)
        Me.dgDataDictionary.TabIndex = 0
        '
        'colname
        '
        Me.colname.Title = "Table Name"
        Me.colname.VisibleIndex = 0
        Me.colname.Width = 229
        Me.colname.Initialize("name")
        '
        'colColumnName
        '
        Me.colColumnName.Title = "Field Name"
        Me.colColumnName.VisibleIndex = 1
        Me.colColumnName.Width = 219
        Me.colColumnName.Initialize("ColumnName")
        '
        'colColumnType
        '
        Me.colColumnType.Title = "Field Type"
        Me.colColumnType.VisibleIndex = 2
        Me.colColumnType.Width = 188
        Me.colColumnType.Initialize("ColumnType")
        '
        'collength
        '
        Me.collength.Title = "Field Length"
        Me.collength.VisibleIndex = 3
        Me.collength.Initialize("length")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Refresh Data Dictionary"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1name)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ColumnName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ColumnType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1length)
        '
        'celldataRowTemplate1name
        '
        Me.celldataRowTemplate1name.Initialize("name")
        '
        'celldataRowTemplate1ColumnName
        '
        Me.celldataRowTemplate1ColumnName.Initialize("ColumnName")
        '
        'celldataRowTemplate1ColumnType
        '
        Me.celldataRowTemplate1ColumnType.Initialize("ColumnType")
        '
        'celldataRowTemplate1length
        '
        Me.celldataRowTemplate1length.Initialize("length")
        '
        'DsDataDictionary1
        '
        Me.DsDataDictionary1.DataSetName = "dsDataDictionary"
        Me.DsDataDictionary1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsDataDictionary1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1name)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ColumnName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ColumnType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1length)
        '
        'cellColumnManagerRow1name
        '
        Me.cellColumnManagerRow1name.Initialize("name")
        '
        'cellColumnManagerRow1ColumnName
        '
        Me.cellColumnManagerRow1ColumnName.Initialize("ColumnName")
        '
        'cellColumnManagerRow1ColumnType
        '
        Me.cellColumnManagerRow1ColumnType.Initialize("ColumnType")
        '
        'cellColumnManagerRow1length
        '
        Me.cellColumnManagerRow1length.Initialize("length")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "SYVATIX DATA DICTIONARY"
        '
        'daDataDictionary
        '
        Me.daDataDictionary.SelectCommand = Me.SqlSelectCommand1
        Me.daDataDictionary.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "sysobjects", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("name", "name"), New System.Data.Common.DataColumnMapping("ColumnName", "ColumnName"), New System.Data.Common.DataColumnMapping("ColumnType", "ColumnType"), New System.Data.Common.DataColumnMapping("length", "length")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ddTables
        '
        Me.ddTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddTables.DropDownWidth = 400
        Me.ddTables.Location = New System.Drawing.Point(8, 16)
        Me.ddTables.Name = "ddTables"
        Me.ddTables.Size = New System.Drawing.Size(208, 22)
        Me.ddTables.TabIndex = 2
        '
        'lstTables
        '
        Me.lstTables.ItemHeight = 14
        Me.lstTables.Location = New System.Drawing.Point(8, 40)
        Me.lstTables.Name = "lstTables"
        Me.lstTables.Size = New System.Drawing.Size(448, 60)
        Me.lstTables.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "DATA DICTIONARY"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(216, 16)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 23)
        Me.cmdAdd.TabIndex = 5
        Me.cmdAdd.Text = "Add"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(296, 16)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(80, 23)
        Me.cmdClear.TabIndex = 6
        Me.cmdClear.Text = "Clear All"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(376, 16)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(80, 23)
        Me.cmdRefresh.TabIndex = 7
        Me.cmdRefresh.Text = "Refresh"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddTables)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.lstTables)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdRefresh)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 112)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Table Filter"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(744, 136)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 30
        '
        'frmDataDictionary
        '
        Me.ClientSize = New System.Drawing.Size(776, 542)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgDataDictionary)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDataDictionary"
        Me.Text = "Data Dictionary"
        CType(Me.dgDataDictionary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDataDictionary1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
