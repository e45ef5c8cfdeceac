Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgWebInput = New Xceed.Grid.GridControl()
        Me.colID2 = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID2 = New Xceed.Grid.DataBoundColumn()
        Me.colResponseDate2 = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion2 = New Xceed.Grid.DataBoundColumn()
        Me.colResponse2 = New Xceed.Grid.DataBoundColumn()
        Me.colPageName2 = New Xceed.Grid.DataBoundColumn()
        Me.colEncrypted2 = New Xceed.Grid.DataBoundColumn()
        Me.colContentID2 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ID2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseID2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseDate2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Question2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Response2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PageName2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Encrypted2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentID2 = New Xceed.Grid.DataCell()
        Me.dsWebInput = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ID2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseID2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Question2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Response2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PageName2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Encrypted2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.colID1 = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID1 = New Xceed.Grid.DataBoundColumn()
        Me.colResponseDate1 = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion1 = New Xceed.Grid.DataBoundColumn()
        Me.colResponse1 = New Xceed.Grid.DataBoundColumn()
        Me.colPageName1 = New Xceed.Grid.DataBoundColumn()
        Me.colEncrypted1 = New Xceed.Grid.DataBoundColumn()
        Me.colContentID1 = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1ID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseDate1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Question1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Response1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PageName1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Encrypted1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Question1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Response1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PageName1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Encrypted1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID = New Xceed.Grid.DataBoundColumn()
        Me.colResponseDate = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion = New Xceed.Grid.DataBoundColumn()
        Me.colResponse = New Xceed.Grid.DataBoundColumn()
        Me.colPageName = New Xceed.Grid.DataBoundColumn()
        Me.colEncrypted = New Xceed.Grid.DataBoundColumn()
        Me.colContentID = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Question = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Response = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PageName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Encrypted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Question = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Response = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PageName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Encrypted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentID = New Xceed.Grid.ColumnManagerCell()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtResponseIDs = New System.Windows.Forms.TextBox()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddQuestion = New System.Windows.Forms.ComboBox()
        Me.ddPageName = New System.Windows.Forms.ComboBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.dgWebInputView = New Xceed.Grid.GridControl()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuCreateRecords = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        CType(Me.dgWebInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgWebInputView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgWebInput
        '
        Me.dgWebInput.Columns.Add(Me.colID2)
        Me.dgWebInput.Columns.Add(Me.colResponseID2)
        Me.dgWebInput.Columns.Add(Me.colResponseDate2)
        Me.dgWebInput.Columns.Add(Me.colQuestion2)
        Me.dgWebInput.Columns.Add(Me.colResponse2)
        Me.dgWebInput.Columns.Add(Me.colPageName2)
        Me.dgWebInput.Columns.Add(Me.colEncrypted2)
        Me.dgWebInput.Columns.Add(Me.colContentID2)
        Me.dgWebInput.DataMember = "Table1"
        Me.dgWebInput.DataRowTemplate = Me.dataRowTemplate1
        Me.dgWebInput.DataSource = Me.dsWebInput
        Me.dgWebInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgWebInput.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgWebInput.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgWebInput.Location = New System.Drawing.Point(3, 3)
        Me.dgWebInput.Name = "dgWebInput"
        Me.dgWebInput.ReadOnly = True
        Me.dgWebInput.Size = New System.Drawing.Size(749, 397)
        Me.dgWebInput.TabIndex = 0
        '
        'colID2
        '
        Me.colID2.Title = "ID"
        Me.colID2.VisibleIndex = 5
        Me.colID2.Width = 93
        Me.colID2.Initialize("ID")
        '
        'colResponseID2
        '
        Me.colResponseID2.Title = "Response ID"
        Me.colResponseID2.VisibleIndex = 0
        Me.colResponseID2.Initialize("ResponseID")
        '
        'colResponseDate2
        '
        Me.colResponseDate2.FormatSpecifier = "d"
        Me.colResponseDate2.Title = "Response Date"
        Me.colResponseDate2.VisibleIndex = 1
        Me.colResponseDate2.Initialize("ResponseDate")
        '
        'colQuestion2
        '
        Me.colQuestion2.Title = "Question"
        Me.colQuestion2.VisibleIndex = 2
        Me.colQuestion2.Width = 314
        Me.colQuestion2.Initialize("Question")
        '
        'colResponse2
        '
        Me.colResponse2.ReadOnly = False
        Me.colResponse2.Title = "Response"
        Me.colResponse2.VisibleIndex = 3
        Me.colResponse2.Width = 332
        Me.colResponse2.Initialize("Response")
        '
        'colPageName2
        '
        Me.colPageName2.Title = "PageName"
        Me.colPageName2.VisibleIndex = 4
        Me.colPageName2.Initialize("PageName")
        '
        'colEncrypted2
        '
        Me.colEncrypted2.Title = "Encrypted"
        Me.colEncrypted2.VisibleIndex = 6
        Me.colEncrypted2.Initialize("Encrypted")
        '
        'colContentID2
        '
        Me.colContentID2.Title = "ContentID"
        Me.colContentID2.VisibleIndex = 7
        Me.colContentID2.Initialize("ContentID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ID2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ResponseID2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ResponseDate2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Question2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Response2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PageName2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Encrypted2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentID2)
        '
        'celldataRowTemplate1ID2
        '
        Me.celldataRowTemplate1ID2.Initialize("ID")
        '
        'celldataRowTemplate1ResponseID2
        '
        Me.celldataRowTemplate1ResponseID2.Initialize("ResponseID")
        '
        'celldataRowTemplate1ResponseDate2
        '
        Me.celldataRowTemplate1ResponseDate2.Initialize("ResponseDate")
        '
        'celldataRowTemplate1Question2
        '
        Me.celldataRowTemplate1Question2.Initialize("Question")
        '
        'celldataRowTemplate1Response2
        '
        Me.celldataRowTemplate1Response2.Initialize("Response")
        '
        'celldataRowTemplate1PageName2
        '
        Me.celldataRowTemplate1PageName2.Initialize("PageName")
        '
        'celldataRowTemplate1Encrypted2
        '
        Me.celldataRowTemplate1Encrypted2.Initialize("Encrypted")
        '
        'celldataRowTemplate1ContentID2
        '
        Me.celldataRowTemplate1ContentID2.Initialize("ContentID")
        '
        'dsWebInput
        '
        Me.dsWebInput.DataSetName = "NewDataSet"
        Me.dsWebInput.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ResponseID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "ResponseDate"
        Me.DataColumn3.DataType = GetType(Date)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Question"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Response"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "PageName"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Encrypted"
        Me.DataColumn7.DataType = GetType(Boolean)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ContentID"
        Me.DataColumn8.DataType = GetType(Integer)
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ID2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ResponseID2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ResponseDate2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Question2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Response2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PageName2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Encrypted2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentID2)
        '
        'cellColumnManagerRow1ID2
        '
        Me.cellColumnManagerRow1ID2.Initialize("ID")
        '
        'cellColumnManagerRow1ResponseID2
        '
        Me.cellColumnManagerRow1ResponseID2.Initialize("ResponseID")
        '
        'cellColumnManagerRow1ResponseDate2
        '
        Me.cellColumnManagerRow1ResponseDate2.Initialize("ResponseDate")
        '
        'cellColumnManagerRow1Question2
        '
        Me.cellColumnManagerRow1Question2.Initialize("Question")
        '
        'cellColumnManagerRow1Response2
        '
        Me.cellColumnManagerRow1Response2.Initialize("Response")
        '
        'cellColumnManagerRow1PageName2
        '
        Me.cellColumnManagerRow1PageName2.Initialize("PageName")
        '
        'cellColumnManagerRow1Encrypted2
        '
        Me.cellColumnManagerRow1Encrypted2.Initialize("Encrypted")
        '
        'cellColumnManagerRow1ContentID2
        '
        Me.cellColumnManagerRow1ContentID2.Initialize("ContentID")
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(19, 72)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(119, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(171, 72)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(119, 22)
        Me.dteEndDate.TabIndex = 2
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(12, 235)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(192, 23)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "Get Web Input Responses"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(143, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Tag = ""
        Me.Label1.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Page Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Response Date:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "WEB INPUT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(389, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Response IDs (comma seperated - ignores all other criteria):"
        '
        'txtResponseIDs
        '
        Me.txtResponseIDs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResponseIDs.Location = New System.Drawing.Point(9, 31)
        Me.txtResponseIDs.Name = "txtResponseIDs"
        Me.txtResponseIDs.Size = New System.Drawing.Size(730, 22)
        Me.txtResponseIDs.TabIndex = 9
        '
        'txtKeywords
        '
        Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKeywords.Location = New System.Drawing.Point(318, 121)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(431, 22)
        Me.txtKeywords.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Question:"
        '
        'ddQuestion
        '
        Me.ddQuestion.FormattingEnabled = True
        Me.ddQuestion.Location = New System.Drawing.Point(18, 121)
        Me.ddQuestion.Name = "ddQuestion"
        Me.ddQuestion.Size = New System.Drawing.Size(272, 22)
        Me.ddQuestion.TabIndex = 11
        '
        'ddPageName
        '
        Me.ddPageName.FormattingEnabled = True
        Me.ddPageName.Location = New System.Drawing.Point(18, 30)
        Me.ddPageName.Name = "ddPageName"
        Me.ddPageName.Size = New System.Drawing.Size(272, 22)
        Me.ddPageName.TabIndex = 8
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem10, Me.MenuItem11, Me.MenuItem13, Me.MenuItem12})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Decrypt Encrypted Fields"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "Save Response Changes"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 4
        Me.MenuItem12.Text = "Delete All Records For Selected Response"
        '
        'dgWebInputView
        '
        Me.dgWebInputView.DataRowTemplate = Me.dataRowTemplate2
        Me.dgWebInputView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgWebInputView.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgWebInputView.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgWebInputView.Location = New System.Drawing.Point(3, 3)
        Me.dgWebInputView.Name = "dgWebInputView"
        Me.dgWebInputView.ReadOnly = True
        Me.dgWebInputView.Size = New System.Drawing.Size(749, 397)
        Me.dgWebInputView.TabIndex = 13
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 278)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(763, 430)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgWebInputView)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(755, 403)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tabular View"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgWebInput)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(755, 403)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Vertical View"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem21, Me.MenuItem19, Me.MenuItem22, Me.MenuItem24, Me.MenuItem20, Me.MenuItem23, Me.MenuItem5, Me.mnuCreateRecords, Me.MenuItem7, Me.MenuItem6, Me.MenuItem9, Me.MenuItem8, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem18, Me.MenuItem17})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Decrypt Encrypted Fields"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "Delete Selected Web Input Record(s)"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 4
        Me.MenuItem19.Text = "Flag Selected Web Input Record(s) As Approved"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 5
        Me.MenuItem22.Text = "Flag Selected Web Input Record(s) As Unapproved"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 6
        Me.MenuItem24.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 7
        Me.MenuItem20.Text = "Flag Selected Web Input Record(s) As Inactive"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 8
        Me.MenuItem23.Text = "Flag Selected Web Input Record(s) As Active"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 9
        Me.MenuItem5.Text = "-"
        '
        'mnuCreateRecords
        '
        Me.mnuCreateRecords.Index = 10
        Me.mnuCreateRecords.Text = "Choose/Create Profile and Create Invoice/Payment Records (If Applicable)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 11
        Me.MenuItem7.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 12
        Me.MenuItem6.Text = "View Associated Profile 1 (If Applicable)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 13
        Me.MenuItem9.Text = "View Associated Profile 2 (If Applicable)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 14
        Me.MenuItem8.Text = "View Associated Invoice (If Applicable)"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 15
        Me.MenuItem14.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 16
        Me.MenuItem15.Text = "View Attached File(s) Locally (If Applicable)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 17
        Me.MenuItem16.Text = "View AttachedFile(s) In Browser (If Applicable)"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 18
        Me.MenuItem18.Text = "-"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 19
        Me.MenuItem17.Text = "Email Selected Records (If Applicable)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(315, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 14)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Keywords:"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(12, 26)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(763, 203)
        Me.TabControl2.TabIndex = 15
        Me.TabControl2.Tag = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtKeywords)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.dteEndDate)
        Me.TabPage3.Controls.Add(Me.ddQuestion)
        Me.TabPage3.Controls.Add(Me.dteStartDate)
        Me.TabPage3.Controls.Add(Me.ddPageName)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(755, 176)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Search Responses"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.txtResponseIDs)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(755, 176)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Search Response IDs"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'frmWebInputBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 720)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebInputBrowser"
        Me.Text = "Web Input "
        CType(Me.dgWebInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgWebInputView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
