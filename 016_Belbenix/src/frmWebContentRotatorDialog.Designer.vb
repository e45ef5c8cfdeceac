<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebContentRotatorDialog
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
        Me.ddContentID = New System.Windows.Forms.ComboBox()
        Me.cmdAddContentID = New System.Windows.Forms.Button()
        Me.dsWebContent = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.dgWebContent = New Xceed.Grid.GridControl()
        Me.colContentTitle = New Xceed.Grid.DataBoundColumn()
        Me.colContentID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ContentTitle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentID = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ContentTitle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentID = New Xceed.Grid.ColumnManagerCell()
        Me.grpWebInterest = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddWebInterestType = New System.Windows.Forms.ComboBox()
        Me.ddWebInterestContent = New System.Windows.Forms.ComboBox()
        Me.cmdAddWebInterest = New System.Windows.Forms.Button()
        Me.GridControl1 = New Xceed.Grid.GridControl()
        Me.colInterestType = New Xceed.Grid.DataBoundColumn()
        Me.colInterestTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colContentTitle1 = New Xceed.Grid.DataBoundColumn()
        Me.colContentID1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2InterestType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2InterestTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ContentTitle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ContentID = New Xceed.Grid.DataCell()
        Me.dsInterestTypes = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2InterestType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2InterestTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ContentTitle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ContentID = New Xceed.Grid.ColumnManagerCell()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddFormat = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpContentID = New System.Windows.Forms.GroupBox()
        Me.grpContentType = New System.Windows.Forms.GroupBox()
        Me.ddContentType = New System.Windows.Forms.ComboBox()
        Me.cmdAddContentType = New System.Windows.Forms.Button()
        Me.GridControl3 = New Xceed.Grid.GridControl()
        Me.colContentType = New Xceed.Grid.DataBoundColumn()
        Me.colContentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3ContentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ContentTypeID = New Xceed.Grid.DataCell()
        Me.dsContentType = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4ContentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ContentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.chkWebInterest = New System.Windows.Forms.CheckBox()
        Me.rdoDefinedContent = New System.Windows.Forms.RadioButton()
        Me.rdoContentType = New System.Windows.Forms.RadioButton()
        Me.chkRotate = New System.Windows.Forms.CheckBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ddMaxContent = New System.Windows.Forms.ComboBox()
        CType(Me.dsWebContent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgWebContent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWebInterest.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInterestTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpContentID.SuspendLayout()
        Me.grpContentType.SuspendLayout()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddContentID
        '
        Me.ddContentID.FormattingEnabled = True
        Me.ddContentID.Location = New System.Drawing.Point(12, 21)
        Me.ddContentID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddContentID.Name = "ddContentID"
        Me.ddContentID.Size = New System.Drawing.Size(321, 22)
        Me.ddContentID.TabIndex = 0
        '
        'cmdAddContentID
        '
        Me.cmdAddContentID.Location = New System.Drawing.Point(340, 20)
        Me.cmdAddContentID.Name = "cmdAddContentID"
        Me.cmdAddContentID.Size = New System.Drawing.Size(96, 23)
        Me.cmdAddContentID.TabIndex = 3
        Me.cmdAddContentID.Text = "Add Content"
        Me.cmdAddContentID.UseVisualStyleBackColor = True
        '
        'dsWebContent
        '
        Me.dsWebContent.DataSetName = "NewDataSet"
        Me.dsWebContent.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ContentTitle"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ContentID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'dgWebContent
        '
        Me.dgWebContent.Columns.Add(Me.colContentTitle)
        Me.dgWebContent.Columns.Add(Me.colContentID)
        Me.dgWebContent.DataMember = "Table1"
        Me.dgWebContent.DataRowTemplate = Me.dataRowTemplate1
        Me.dgWebContent.DataSource = Me.dsWebContent
        Me.dgWebContent.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgWebContent.Location = New System.Drawing.Point(14, 49)
        Me.dgWebContent.Name = "dgWebContent"
        Me.dgWebContent.Size = New System.Drawing.Size(433, 101)
        Me.dgWebContent.TabIndex = 4
        '
        'colContentTitle
        '
        Me.colContentTitle.Title = "Content Title"
        Me.colContentTitle.VisibleIndex = 0
        Me.colContentTitle.Width = 290
        Me.colContentTitle.Initialize("ContentTitle")
        '
        'colContentID
        '
        Me.colContentID.Title = "Content ID"
        Me.colContentID.VisibleIndex = 1
        Me.colContentID.Width = 113
        Me.colContentID.Initialize("ContentID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentTitle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentID)
        '
        'celldataRowTemplate1ContentTitle
        '
        Me.celldataRowTemplate1ContentTitle.Initialize("ContentTitle")
        '
        'celldataRowTemplate1ContentID
        '
        Me.celldataRowTemplate1ContentID.Initialize("ContentID")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentTitle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentID)
        '
        'cellColumnManagerRow1ContentTitle
        '
        Me.cellColumnManagerRow1ContentTitle.Initialize("ContentTitle")
        '
        'cellColumnManagerRow1ContentID
        '
        Me.cellColumnManagerRow1ContentID.Initialize("ContentID")
        '
        'grpWebInterest
        '
        Me.grpWebInterest.Controls.Add(Me.Label7)
        Me.grpWebInterest.Controls.Add(Me.Label1)
        Me.grpWebInterest.Controls.Add(Me.ddWebInterestType)
        Me.grpWebInterest.Controls.Add(Me.ddWebInterestContent)
        Me.grpWebInterest.Controls.Add(Me.cmdAddWebInterest)
        Me.grpWebInterest.Controls.Add(Me.GridControl1)
        Me.grpWebInterest.Enabled = False
        Me.grpWebInterest.Location = New System.Drawing.Point(16, 445)
        Me.grpWebInterest.Name = "grpWebInterest"
        Me.grpWebInterest.Size = New System.Drawing.Size(921, 170)
        Me.grpWebInterest.TabIndex = 5
        Me.grpWebInterest.TabStop = False
        Me.grpWebInterest.Text = "Annonymous Web Interest Settings:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(337, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Content Record:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Web Interest Type:"
        '
        'ddWebInterestType
        '
        Me.ddWebInterestType.FormattingEnabled = True
        Me.ddWebInterestType.Location = New System.Drawing.Point(6, 39)
        Me.ddWebInterestType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddWebInterestType.Name = "ddWebInterestType"
        Me.ddWebInterestType.Size = New System.Drawing.Size(321, 22)
        Me.ddWebInterestType.TabIndex = 6
        '
        'ddWebInterestContent
        '
        Me.ddWebInterestContent.FormattingEnabled = True
        Me.ddWebInterestContent.Location = New System.Drawing.Point(340, 39)
        Me.ddWebInterestContent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddWebInterestContent.Name = "ddWebInterestContent"
        Me.ddWebInterestContent.Size = New System.Drawing.Size(321, 22)
        Me.ddWebInterestContent.TabIndex = 4
        '
        'cmdAddWebInterest
        '
        Me.cmdAddWebInterest.Location = New System.Drawing.Point(668, 38)
        Me.cmdAddWebInterest.Name = "cmdAddWebInterest"
        Me.cmdAddWebInterest.Size = New System.Drawing.Size(232, 23)
        Me.cmdAddWebInterest.TabIndex = 5
        Me.cmdAddWebInterest.Text = "Add Annonymous Web Interest"
        Me.cmdAddWebInterest.UseVisualStyleBackColor = True
        '
        'GridControl1
        '
        Me.GridControl1.Columns.Add(Me.colInterestType)
        Me.GridControl1.Columns.Add(Me.colInterestTypeID)
        Me.GridControl1.Columns.Add(Me.colContentTitle1)
        Me.GridControl1.Columns.Add(Me.colContentID1)
        Me.GridControl1.DataMember = "Table1"
        Me.GridControl1.DataRowTemplate = Me.dataRowTemplate2
        Me.GridControl1.DataSource = Me.dsInterestTypes
        Me.GridControl1.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.GridControl1.Location = New System.Drawing.Point(6, 68)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(894, 96)
        Me.GridControl1.TabIndex = 0
        '
        'colInterestType
        '
        Me.colInterestType.Title = "Interest Type"
        Me.colInterestType.VisibleIndex = 0
        Me.colInterestType.Width = 295
        Me.colInterestType.Initialize("InterestType")
        '
        'colInterestTypeID
        '
        Me.colInterestTypeID.Title = "Interest TypeID"
        Me.colInterestTypeID.VisibleIndex = 2
        Me.colInterestTypeID.Width = 122
        Me.colInterestTypeID.Initialize("InterestTypeID")
        '
        'colContentTitle1
        '
        Me.colContentTitle1.Title = "Content Title"
        Me.colContentTitle1.VisibleIndex = 1
        Me.colContentTitle1.Width = 313
        Me.colContentTitle1.Initialize("ContentTitle")
        '
        'colContentID1
        '
        Me.colContentID1.Title = "Content ID"
        Me.colContentID1.VisibleIndex = 3
        Me.colContentID1.Initialize("ContentID")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InterestType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InterestTypeID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ContentTitle)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ContentID)
        '
        'celldataRowTemplate2InterestType
        '
        Me.celldataRowTemplate2InterestType.Initialize("InterestType")
        '
        'celldataRowTemplate2InterestTypeID
        '
        Me.celldataRowTemplate2InterestTypeID.Initialize("InterestTypeID")
        '
        'celldataRowTemplate2ContentTitle
        '
        Me.celldataRowTemplate2ContentTitle.Initialize("ContentTitle")
        '
        'celldataRowTemplate2ContentID
        '
        Me.celldataRowTemplate2ContentID.Initialize("ContentID")
        '
        'dsInterestTypes
        '
        Me.dsInterestTypes.DataSetName = "NewDataSet"
        Me.dsInterestTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "InterestType"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "InterestTypeID"
        Me.DataColumn6.DataType = GetType(Integer)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "ContentTitle"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ContentID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InterestType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InterestTypeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ContentTitle)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ContentID)
        '
        'cellColumnManagerRow2InterestType
        '
        Me.cellColumnManagerRow2InterestType.Initialize("InterestType")
        '
        'cellColumnManagerRow2InterestTypeID
        '
        Me.cellColumnManagerRow2InterestTypeID.Initialize("InterestTypeID")
        '
        'cellColumnManagerRow2ContentTitle
        '
        Me.cellColumnManagerRow2ContentTitle.Initialize("ContentTitle")
        '
        'cellColumnManagerRow2ContentID
        '
        Me.cellColumnManagerRow2ContentID.Initialize("ContentID")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Format:"
        '
        'ddFormat
        '
        Me.ddFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddFormat.FormattingEnabled = True
        Me.ddFormat.Items.AddRange(New Object() {"HTML", "IMAGE"})
        Me.ddFormat.Location = New System.Drawing.Point(242, 19)
        Me.ddFormat.Name = "ddFormat"
        Me.ddFormat.Size = New System.Drawing.Size(121, 22)
        Me.ddFormat.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Max Content Items to Display:"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(242, 72)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(66, 22)
        Me.txtHeight.TabIndex = 11
        Me.txtHeight.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Height (enter 0 for not set):"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(242, 100)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(66, 22)
        Me.txtWidth.TabIndex = 13
        Me.txtWidth.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(179, 14)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Width (enter 0 for not set):"
        '
        'txtDelay
        '
        Me.txtDelay.Location = New System.Drawing.Point(242, 128)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(66, 22)
        Me.txtDelay.TabIndex = 15
        Me.txtDelay.Text = "4000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Delay (in milliseconds):"
        '
        'grpContentID
        '
        Me.grpContentID.Controls.Add(Me.ddContentID)
        Me.grpContentID.Controls.Add(Me.cmdAddContentID)
        Me.grpContentID.Controls.Add(Me.dgWebContent)
        Me.grpContentID.Location = New System.Drawing.Point(12, 218)
        Me.grpContentID.Name = "grpContentID"
        Me.grpContentID.Size = New System.Drawing.Size(462, 156)
        Me.grpContentID.TabIndex = 16
        Me.grpContentID.TabStop = False
        Me.grpContentID.Text = "Content IDs:"
        '
        'grpContentType
        '
        Me.grpContentType.Controls.Add(Me.ddContentType)
        Me.grpContentType.Controls.Add(Me.cmdAddContentType)
        Me.grpContentType.Controls.Add(Me.GridControl3)
        Me.grpContentType.Enabled = False
        Me.grpContentType.Location = New System.Drawing.Point(480, 218)
        Me.grpContentType.Name = "grpContentType"
        Me.grpContentType.Size = New System.Drawing.Size(459, 156)
        Me.grpContentType.TabIndex = 17
        Me.grpContentType.TabStop = False
        Me.grpContentType.Text = "Content Types:"
        '
        'ddContentType
        '
        Me.ddContentType.FormattingEnabled = True
        Me.ddContentType.Location = New System.Drawing.Point(12, 21)
        Me.ddContentType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddContentType.Name = "ddContentType"
        Me.ddContentType.Size = New System.Drawing.Size(321, 22)
        Me.ddContentType.TabIndex = 4
        '
        'cmdAddContentType
        '
        Me.cmdAddContentType.Location = New System.Drawing.Point(340, 20)
        Me.cmdAddContentType.Name = "cmdAddContentType"
        Me.cmdAddContentType.Size = New System.Drawing.Size(96, 23)
        Me.cmdAddContentType.TabIndex = 5
        Me.cmdAddContentType.Text = "Add Content"
        Me.cmdAddContentType.UseVisualStyleBackColor = True
        '
        'GridControl3
        '
        Me.GridControl3.Columns.Add(Me.colContentType)
        Me.GridControl3.Columns.Add(Me.colContentTypeID)
        Me.GridControl3.DataMember = "Table1"
        Me.GridControl3.DataRowTemplate = Me.dataRowTemplate3
        Me.GridControl3.DataSource = Me.dsContentType
        Me.GridControl3.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.GridControl3.Location = New System.Drawing.Point(12, 49)
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(435, 101)
        Me.GridControl3.TabIndex = 0
        '
        'colContentType
        '
        Me.colContentType.Title = "Content Type"
        Me.colContentType.VisibleIndex = 0
        Me.colContentType.Width = 289
        Me.colContentType.Initialize("ContentType")
        '
        'colContentTypeID
        '
        Me.colContentTypeID.Title = "Content Type ID"
        Me.colContentTypeID.VisibleIndex = 1
        Me.colContentTypeID.Width = 115
        Me.colContentTypeID.Initialize("ContentTypeID")
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContentType)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContentTypeID)
        '
        'celldataRowTemplate3ContentType
        '
        Me.celldataRowTemplate3ContentType.Initialize("ContentType")
        '
        'celldataRowTemplate3ContentTypeID
        '
        Me.celldataRowTemplate3ContentTypeID.Initialize("ContentTypeID")
        '
        'dsContentType
        '
        Me.dsContentType.DataSetName = "NewDataSet"
        Me.dsContentType.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ContentType"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ContentTypeID"
        Me.DataColumn8.DataType = GetType(Integer)
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ContentType)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ContentTypeID)
        '
        'cellColumnManagerRow4ContentType
        '
        Me.cellColumnManagerRow4ContentType.Initialize("ContentType")
        '
        'cellColumnManagerRow4ContentTypeID
        '
        Me.cellColumnManagerRow4ContentTypeID.Initialize("ContentTypeID")
        '
        'chkWebInterest
        '
        Me.chkWebInterest.AutoSize = True
        Me.chkWebInterest.Location = New System.Drawing.Point(16, 411)
        Me.chkWebInterest.Name = "chkWebInterest"
        Me.chkWebInterest.Size = New System.Drawing.Size(430, 18)
        Me.chkWebInterest.TabIndex = 18
        Me.chkWebInterest.Text = "Enable Dynamic Annonymous Web Interest Display Functionality"
        Me.chkWebInterest.UseVisualStyleBackColor = True
        '
        'rdoDefinedContent
        '
        Me.rdoDefinedContent.AutoSize = True
        Me.rdoDefinedContent.Checked = True
        Me.rdoDefinedContent.Location = New System.Drawing.Point(16, 194)
        Me.rdoDefinedContent.Name = "rdoDefinedContent"
        Me.rdoDefinedContent.Size = New System.Drawing.Size(226, 18)
        Me.rdoDefinedContent.TabIndex = 19
        Me.rdoDefinedContent.TabStop = True
        Me.rdoDefinedContent.Text = "Defined List Of Content Records"
        Me.rdoDefinedContent.UseVisualStyleBackColor = True
        '
        'rdoContentType
        '
        Me.rdoContentType.AutoSize = True
        Me.rdoContentType.Location = New System.Drawing.Point(480, 194)
        Me.rdoContentType.Name = "rdoContentType"
        Me.rdoContentType.Size = New System.Drawing.Size(342, 18)
        Me.rdoContentType.TabIndex = 20
        Me.rdoContentType.Text = "All Content Records With A Specified Content Type"
        Me.rdoContentType.UseVisualStyleBackColor = True
        '
        'chkRotate
        '
        Me.chkRotate.AutoSize = True
        Me.chkRotate.Location = New System.Drawing.Point(16, 159)
        Me.chkRotate.Name = "chkRotate"
        Me.chkRotate.Size = New System.Drawing.Size(181, 18)
        Me.chkRotate.TabIndex = 21
        Me.chkRotate.Text = "Enable Content Rotation"
        Me.chkRotate.UseVisualStyleBackColor = True
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(12, 621)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 22
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(93, 621)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ddMaxContent
        '
        Me.ddMaxContent.FormattingEnabled = True
        Me.ddMaxContent.Items.AddRange(New Object() {"No Max", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ddMaxContent.Location = New System.Drawing.Point(242, 44)
        Me.ddMaxContent.Name = "ddMaxContent"
        Me.ddMaxContent.Size = New System.Drawing.Size(121, 22)
        Me.ddMaxContent.TabIndex = 24
        Me.ddMaxContent.Text = "1"
        '
        'frmWebContentRotatorDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 656)
        Me.Controls.Add(Me.ddMaxContent)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.chkRotate)
        Me.Controls.Add(Me.rdoContentType)
        Me.Controls.Add(Me.rdoDefinedContent)
        Me.Controls.Add(Me.chkWebInterest)
        Me.Controls.Add(Me.grpContentType)
        Me.Controls.Add(Me.grpContentID)
        Me.Controls.Add(Me.txtDelay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddFormat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grpWebInterest)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebContentRotatorDialog"
        Me.Text = "Web Content Rotator"
        CType(Me.dsWebContent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgWebContent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWebInterest.ResumeLayout(False)
        Me.grpWebInterest.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInterestTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpContentID.ResumeLayout(False)
        Me.grpContentType.ResumeLayout(False)
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddContentID As ComboBox
    Friend WithEvents cmdAddContentID As Button
    Friend WithEvents dsWebContent As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents dgWebContent As Xceed.Grid.GridControl
    Friend WithEvents colContentTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1ContentTitle As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ContentID As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1ContentTitle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ContentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grpWebInterest As GroupBox
    Friend WithEvents dsInterestTypes As DataSet
    Friend WithEvents DataTable3 As DataTable
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents ddFormat As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtHeight As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDelay As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents grpContentID As GroupBox
    Friend WithEvents grpContentType As GroupBox
    Friend WithEvents GridControl3 As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colContentType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate3ContentType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ContentTypeID As Xceed.Grid.DataCell
    Friend WithEvents dsContentType As DataSet
    Friend WithEvents DataTable4 As DataTable
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents cellColumnManagerRow4ContentType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ContentTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddContentType As ComboBox
    Friend WithEvents cmdAddContentType As Button
    Friend WithEvents GridControl1 As Xceed.Grid.GridControl
    Friend WithEvents colInterestType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInterestTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentTitle1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2InterestType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2InterestTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ContentTitle As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ContentID As Xceed.Grid.DataCell
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents DataColumn10 As DataColumn
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2InterestType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2InterestTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ContentTitle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ContentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ddWebInterestType As ComboBox
    Friend WithEvents ddWebInterestContent As ComboBox
    Friend WithEvents cmdAddWebInterest As Button
    Friend WithEvents chkWebInterest As CheckBox
    Friend WithEvents rdoDefinedContent As RadioButton
    Friend WithEvents rdoContentType As RadioButton
    Friend WithEvents chkRotate As CheckBox
    Friend WithEvents cmdAccept As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents ddMaxContent As ComboBox
End Class
