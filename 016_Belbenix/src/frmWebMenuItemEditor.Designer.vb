<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebMenuItemEditor
    Inherits Belbenix.WC_WindowsForm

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
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdLookUpPopOutImageURL = New System.Windows.Forms.Button()
        Me.txtPopOutImageURL = New System.Windows.Forms.TextBox()
        Me.cmdLookUpSeperatorImageURL = New System.Windows.Forms.Button()
        Me.txtSeperatorImageURL = New System.Windows.Forms.TextBox()
        Me.cmdLookUpImageURL = New System.Windows.Forms.Button()
        Me.txtImageURL = New System.Windows.Forms.TextBox()
        Me.cmdLookUpNavigateURL = New System.Windows.Forms.Button()
        Me.txtNavigateURL = New System.Windows.Forms.TextBox()
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.txtSortIndex = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddContentType = New System.Windows.Forms.ComboBox()
        Me.dsContentType = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddParentMenu = New System.Windows.Forms.ComboBox()
        Me.dsParentMenus = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMenuText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dsWebContentImages3 = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.dsWebContentImages2 = New System.Data.DataSet()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.dsWebContentRecords = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.dsWebContentImages1 = New System.Data.DataSet()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMenuID = New System.Windows.Forms.TextBox()
        Me.dsWebMenu = New System.Data.DataSet()
        Me.DataTable7 = New System.Data.DataTable()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoSameWindow = New System.Windows.Forms.RadioButton()
        Me.rdoNewWindow = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsParentMenus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(12, 357)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 357)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmdLookUpPopOutImageURL)
        Me.GroupBox1.Controls.Add(Me.txtPopOutImageURL)
        Me.GroupBox1.Controls.Add(Me.cmdLookUpSeperatorImageURL)
        Me.GroupBox1.Controls.Add(Me.txtSeperatorImageURL)
        Me.GroupBox1.Controls.Add(Me.cmdLookUpImageURL)
        Me.GroupBox1.Controls.Add(Me.txtImageURL)
        Me.GroupBox1.Controls.Add(Me.cmdLookUpNavigateURL)
        Me.GroupBox1.Controls.Add(Me.txtNavigateURL)
        Me.GroupBox1.Controls.Add(Me.chkHide)
        Me.GroupBox1.Controls.Add(Me.txtSortIndex)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ddContentType)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ddParentMenu)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtMenuText)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(671, 316)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Web Menu Item:"
        '
        'cmdLookUpPopOutImageURL
        '
        Me.cmdLookUpPopOutImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpPopOutImageURL.Location = New System.Drawing.Point(637, 191)
        Me.cmdLookUpPopOutImageURL.Name = "cmdLookUpPopOutImageURL"
        Me.cmdLookUpPopOutImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpPopOutImageURL.TabIndex = 25
        Me.cmdLookUpPopOutImageURL.Text = "..."
        Me.cmdLookUpPopOutImageURL.UseVisualStyleBackColor = True
        '
        'txtPopOutImageURL
        '
        Me.txtPopOutImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPopOutImageURL.Location = New System.Drawing.Point(160, 192)
        Me.txtPopOutImageURL.Name = "txtPopOutImageURL"
        Me.txtPopOutImageURL.Size = New System.Drawing.Size(471, 22)
        Me.txtPopOutImageURL.TabIndex = 24
        '
        'cmdLookUpSeperatorImageURL
        '
        Me.cmdLookUpSeperatorImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpSeperatorImageURL.Location = New System.Drawing.Point(637, 163)
        Me.cmdLookUpSeperatorImageURL.Name = "cmdLookUpSeperatorImageURL"
        Me.cmdLookUpSeperatorImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpSeperatorImageURL.TabIndex = 23
        Me.cmdLookUpSeperatorImageURL.Text = "..."
        Me.cmdLookUpSeperatorImageURL.UseVisualStyleBackColor = True
        '
        'txtSeperatorImageURL
        '
        Me.txtSeperatorImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSeperatorImageURL.Location = New System.Drawing.Point(160, 164)
        Me.txtSeperatorImageURL.Name = "txtSeperatorImageURL"
        Me.txtSeperatorImageURL.Size = New System.Drawing.Size(471, 22)
        Me.txtSeperatorImageURL.TabIndex = 22
        '
        'cmdLookUpImageURL
        '
        Me.cmdLookUpImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpImageURL.Location = New System.Drawing.Point(637, 135)
        Me.cmdLookUpImageURL.Name = "cmdLookUpImageURL"
        Me.cmdLookUpImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpImageURL.TabIndex = 21
        Me.cmdLookUpImageURL.Text = "..."
        Me.cmdLookUpImageURL.UseVisualStyleBackColor = True
        '
        'txtImageURL
        '
        Me.txtImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImageURL.Location = New System.Drawing.Point(160, 136)
        Me.txtImageURL.Name = "txtImageURL"
        Me.txtImageURL.Size = New System.Drawing.Size(471, 22)
        Me.txtImageURL.TabIndex = 20
        '
        'cmdLookUpNavigateURL
        '
        Me.cmdLookUpNavigateURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpNavigateURL.Location = New System.Drawing.Point(637, 79)
        Me.cmdLookUpNavigateURL.Name = "cmdLookUpNavigateURL"
        Me.cmdLookUpNavigateURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpNavigateURL.TabIndex = 19
        Me.cmdLookUpNavigateURL.Text = "..."
        Me.cmdLookUpNavigateURL.UseVisualStyleBackColor = True
        '
        'txtNavigateURL
        '
        Me.txtNavigateURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNavigateURL.Location = New System.Drawing.Point(160, 80)
        Me.txtNavigateURL.Name = "txtNavigateURL"
        Me.txtNavigateURL.Size = New System.Drawing.Size(471, 22)
        Me.txtNavigateURL.TabIndex = 18
        '
        'chkHide
        '
        Me.chkHide.AutoSize = True
        Me.chkHide.Location = New System.Drawing.Point(9, 290)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(125, 18)
        Me.chkHide.TabIndex = 17
        Me.chkHide.Text = "Hide Menu Item"
        Me.chkHide.UseVisualStyleBackColor = True
        '
        'txtSortIndex
        '
        Me.txtSortIndex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSortIndex.Location = New System.Drawing.Point(160, 220)
        Me.txtSortIndex.Name = "txtSortIndex"
        Me.txtSortIndex.Size = New System.Drawing.Size(55, 22)
        Me.txtSortIndex.TabIndex = 16
        Me.txtSortIndex.Text = "1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Sort Index:"
        '
        'ddContentType
        '
        Me.ddContentType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddContentType.DataSource = Me.dsContentType
        Me.ddContentType.DisplayMember = "Table1.ContentType"
        Me.ddContentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContentType.FormattingEnabled = True
        Me.ddContentType.Location = New System.Drawing.Point(9, 262)
        Me.ddContentType.Name = "ddContentType"
        Me.ddContentType.Size = New System.Drawing.Size(656, 22)
        Me.ddContentType.TabIndex = 14
        Me.ddContentType.ValueMember = "Table1.ContentTypeID"
        '
        'dsContentType
        '
        Me.dsContentType.DataSetName = "NewDataSet"
        Me.dsContentType.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn6, Me.DataColumn7})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "ContentType"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ContentTypeID"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(391, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Auto create sub-menu items from the following content type:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Pop-Out Image URL:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Seperator Image URL:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Navigate URL:"
        '
        'ddParentMenu
        '
        Me.ddParentMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddParentMenu.DataSource = Me.dsParentMenus
        Me.ddParentMenu.DisplayMember = "Table1.MenuText"
        Me.ddParentMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddParentMenu.FormattingEnabled = True
        Me.ddParentMenu.Location = New System.Drawing.Point(160, 52)
        Me.ddParentMenu.Name = "ddParentMenu"
        Me.ddParentMenu.Size = New System.Drawing.Size(505, 22)
        Me.ddParentMenu.TabIndex = 5
        Me.ddParentMenu.ValueMember = "Table1.MenuID"
        '
        'dsParentMenus
        '
        Me.dsParentMenus.DataSetName = "NewDataSet"
        Me.dsParentMenus.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "MenuText"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "MenuID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Image URL:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Parent Menu Item:"
        '
        'txtMenuText
        '
        Me.txtMenuText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMenuText.Location = New System.Drawing.Point(160, 24)
        Me.txtMenuText.Name = "txtMenuText"
        Me.txtMenuText.Size = New System.Drawing.Size(505, 22)
        Me.txtMenuText.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Menu Text:"
        '
        'dsWebContentImages3
        '
        Me.dsWebContentImages3.DataSetName = "NewDataSet"
        Me.dsWebContentImages3.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "URL"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Title"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ContentID"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'dsWebContentImages2
        '
        Me.dsWebContentImages2.DataSetName = "NewDataSet"
        Me.dsWebContentImages2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable6})
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn14, Me.DataColumn15, Me.DataColumn16})
        Me.DataTable6.TableName = "Table1"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "URL"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Title"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "ContentID"
        Me.DataColumn16.DataType = GetType(Integer)
        '
        'dsWebContentRecords
        '
        Me.dsWebContentRecords.DataSetName = "NewDataSet"
        Me.dsWebContentRecords.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "URL"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Title"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ContentID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'dsWebContentImages1
        '
        Me.dsWebContentImages1.DataSetName = "NewDataSet"
        Me.dsWebContentImages1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable5})
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12, Me.DataColumn13})
        Me.DataTable5.TableName = "Table1"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "URL"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Title"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "ContentID"
        Me.DataColumn13.DataType = GetType(Integer)
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(119, 14)
        Me.lblHeader.TabIndex = 2
        Me.lblHeader.Text = "Web Menu Editor"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(514, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Menu ID:"
        '
        'txtMenuID
        '
        Me.txtMenuID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMenuID.Location = New System.Drawing.Point(584, 6)
        Me.txtMenuID.Name = "txtMenuID"
        Me.txtMenuID.ReadOnly = True
        Me.txtMenuID.Size = New System.Drawing.Size(100, 22)
        Me.txtMenuID.TabIndex = 5
        '
        'dsWebMenu
        '
        Me.dsWebMenu.DataSetName = "NewDataSet"
        Me.dsWebMenu.Tables.AddRange(New System.Data.DataTable() {Me.DataTable7})
        '
        'DataTable7
        '
        Me.DataTable7.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn17, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26})
        Me.DataTable7.TableName = "Table1"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "MenuID"
        Me.DataColumn18.DataType = GetType(Integer)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "ParentMenuID"
        Me.DataColumn19.DataType = GetType(Integer)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "MenuText"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "ImageURL"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "NavigateURL"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "PopOutImageURL"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "SeperatorImageURL"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "Hide"
        Me.DataColumn24.DataType = GetType(Boolean)
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "AutoCreateSubMenusFromContentTypeID"
        Me.DataColumn25.DataType = GetType(Integer)
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "SortIndex"
        Me.DataColumn26.DataType = GetType(Integer)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 14)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Navigate URL Target:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdoNewWindow)
        Me.Panel1.Controls.Add(Me.rdoSameWindow)
        Me.Panel1.Location = New System.Drawing.Point(160, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 22)
        Me.Panel1.TabIndex = 27
        '
        'rdoSameWindow
        '
        Me.rdoSameWindow.AutoSize = True
        Me.rdoSameWindow.Location = New System.Drawing.Point(0, 2)
        Me.rdoSameWindow.Name = "rdoSameWindow"
        Me.rdoSameWindow.Size = New System.Drawing.Size(115, 18)
        Me.rdoSameWindow.TabIndex = 0
        Me.rdoSameWindow.TabStop = True
        Me.rdoSameWindow.Text = "Same Window"
        Me.rdoSameWindow.UseVisualStyleBackColor = True
        '
        'rdoNewWindow
        '
        Me.rdoNewWindow.AutoSize = True
        Me.rdoNewWindow.Location = New System.Drawing.Point(164, 2)
        Me.rdoNewWindow.Name = "rdoNewWindow"
        Me.rdoNewWindow.Size = New System.Drawing.Size(108, 18)
        Me.rdoNewWindow.TabIndex = 1
        Me.rdoNewWindow.TabStop = True
        Me.rdoNewWindow.Text = "New Window"
        Me.rdoNewWindow.UseVisualStyleBackColor = True
        '
        'frmWebMenuItemEditor
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 392)
        Me.Controls.Add(Me.txtMenuID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebMenuItemEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu Item Editor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsParentMenus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentRecords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddParentMenu As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMenuText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMenuID As System.Windows.Forms.TextBox
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents txtSortIndex As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddContentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dsParentMenus As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages3 As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents dsContentType As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents dsWebContentRecords As System.Data.DataSet
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages1 As System.Data.DataSet
    Friend WithEvents DataTable5 As System.Data.DataTable
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages2 As System.Data.DataSet
    Friend WithEvents DataTable6 As System.Data.DataTable
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents dsWebMenu As System.Data.DataSet
    Friend WithEvents DataTable7 As System.Data.DataTable
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents cmdLookUpNavigateURL As System.Windows.Forms.Button
    Friend WithEvents txtNavigateURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpPopOutImageURL As System.Windows.Forms.Button
    Friend WithEvents txtPopOutImageURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpSeperatorImageURL As System.Windows.Forms.Button
    Friend WithEvents txtSeperatorImageURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpImageURL As System.Windows.Forms.Button
    Friend WithEvents txtImageURL As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoNewWindow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSameWindow As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
