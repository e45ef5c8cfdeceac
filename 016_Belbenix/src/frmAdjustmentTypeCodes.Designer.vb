<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustmentTypeCodes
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
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents daCodes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents rdoCredit As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDebit As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGLAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkCashBasis As System.Windows.Forms.CheckBox
    Friend WithEvents txtAdjustmentTypeID As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddCreditAccount As System.Windows.Forms.ComboBox
    Friend WithEvents ddDebitAccount As System.Windows.Forms.ComboBox
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents DsCodes As dsAdjustmentTypeCodes
    Friend WithEvents colAdjustmentType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AdjustmentType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AdjustmentType As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents colGLAccountNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1GLAccountNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1GLAccountNum As Xceed.Grid.DataCell
    Friend WithEvents colNormalBalance As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1NormalBalance As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1NormalBalance As Xceed.Grid.DataCell
    Friend WithEvents colDebitAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DebitAccount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DebitAccount As Xceed.Grid.DataCell
    Friend WithEvents colCreditAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CreditAccount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreditAccount As Xceed.Grid.DataCell
    Friend WithEvents colCashBasis As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CashBasis As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CashBasis As Xceed.Grid.DataCell
    Friend WithEvents colAdjustmentTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AdjustmentTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkReversingEntry As System.Windows.Forms.CheckBox
    Friend WithEvents celldataRowTemplate1AdjustmentTypeID As Xceed.Grid.DataCell

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdjustmentTypeCodes))
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkReversingEntry = New System.Windows.Forms.CheckBox()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.ddCreditAccount = New System.Windows.Forms.ComboBox()
        Me.ddDebitAccount = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkCashBasis = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdoCredit = New System.Windows.Forms.RadioButton()
        Me.rdoDebit = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAdjustmentTypeID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGLAccount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.DsCodes = New Belbenix.dsAdjustmentTypeCodes()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colAdjustmentType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colGLAccountNum = New Xceed.Grid.DataBoundColumn()
        Me.colNormalBalance = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCashBasis = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AdjustmentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GLAccountNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NormalBalance = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CashBasis = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustmentTypeID = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1AdjustmentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GLAccountNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NormalBalance = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CashBasis = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustmentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(16, 56)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(120, 56)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(224, 56)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(328, 56)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ADJUSTMENT TYPE CODES:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(8, 40)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(144, 22)
        Me.txtCode.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(168, 40)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(344, 22)
        Me.txtDescr.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkReversingEntry)
        Me.GroupBox1.Controls.Add(Me.ddAccountingPackage)
        Me.GroupBox1.Controls.Add(Me.ddCreditAccount)
        Me.GroupBox1.Controls.Add(Me.ddDebitAccount)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkCashBasis)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.rdoCredit)
        Me.GroupBox1.Controls.Add(Me.rdoDebit)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAdjustmentTypeID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.txtGLAccount)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(688, 207)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code"
        '
        'chkReversingEntry
        '
        Me.chkReversingEntry.AutoSize = True
        Me.chkReversingEntry.Location = New System.Drawing.Point(9, 71)
        Me.chkReversingEntry.Name = "chkReversingEntry"
        Me.chkReversingEntry.Size = New System.Drawing.Size(125, 18)
        Me.chkReversingEntry.TabIndex = 2
        Me.chkReversingEntry.Text = "Reversing Entry"
        Me.chkReversingEntry.UseVisualStyleBackColor = True
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(8, 129)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(664, 22)
        Me.ddAccountingPackage.TabIndex = 6
        '
        'ddCreditAccount
        '
        Me.ddCreditAccount.DropDownWidth = 500
        Me.ddCreditAccount.Location = New System.Drawing.Point(248, 179)
        Me.ddCreditAccount.Name = "ddCreditAccount"
        Me.ddCreditAccount.Size = New System.Drawing.Size(224, 22)
        Me.ddCreditAccount.TabIndex = 8
        '
        'ddDebitAccount
        '
        Me.ddDebitAccount.DropDownWidth = 500
        Me.ddDebitAccount.Location = New System.Drawing.Point(8, 179)
        Me.ddDebitAccount.Name = "ddDebitAccount"
        Me.ddDebitAccount.Size = New System.Drawing.Size(224, 22)
        Me.ddDebitAccount.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(677, 14)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "Accounting Package (posted transactions with this adjustment type will be sent to" &
    " the specified package):"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(528, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Adjustment Type ID"
        '
        'chkCashBasis
        '
        Me.chkCashBasis.Location = New System.Drawing.Point(168, 68)
        Me.chkCashBasis.Name = "chkCashBasis"
        Me.chkCashBasis.Size = New System.Drawing.Size(96, 24)
        Me.chkCashBasis.TabIndex = 3
        Me.chkCashBasis.Text = "Cash Basis"
        Me.chkCashBasis.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(248, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Credit Account"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Debit Account"
        '
        'rdoCredit
        '
        Me.rdoCredit.Location = New System.Drawing.Point(442, 88)
        Me.rdoCredit.Name = "rdoCredit"
        Me.rdoCredit.Size = New System.Drawing.Size(64, 16)
        Me.rdoCredit.TabIndex = 5
        Me.rdoCredit.Text = "Credit"
        Me.rdoCredit.Visible = False
        '
        'rdoDebit
        '
        Me.rdoDebit.Checked = True
        Me.rdoDebit.Location = New System.Drawing.Point(361, 88)
        Me.rdoDebit.Name = "rdoDebit"
        Me.rdoDebit.Size = New System.Drawing.Size(75, 16)
        Me.rdoDebit.TabIndex = 4
        Me.rdoDebit.TabStop = True
        Me.rdoDebit.Text = "Debit"
        Me.rdoDebit.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(358, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 16)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Normal Account Balance"
        Me.Label8.Visible = False
        '
        'txtAdjustmentTypeID
        '
        Me.txtAdjustmentTypeID.Location = New System.Drawing.Point(528, 40)
        Me.txtAdjustmentTypeID.Name = "txtAdjustmentTypeID"
        Me.txtAdjustmentTypeID.ReadOnly = True
        Me.txtAdjustmentTypeID.Size = New System.Drawing.Size(128, 22)
        Me.txtAdjustmentTypeID.TabIndex = 10
        Me.txtAdjustmentTypeID.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(168, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Description"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Adjustment Type"
        '
        'txtGLAccount
        '
        Me.txtGLAccount.Location = New System.Drawing.Point(491, 179)
        Me.txtGLAccount.Name = "txtGLAccount"
        Me.txtGLAccount.Size = New System.Drawing.Size(181, 22)
        Me.txtGLAccount.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(491, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Custom Field"
        '
        'daCodes
        '
        Me.daCodes.SelectCommand = Me.SqlSelectCommand1
        Me.daCodes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdjustmentType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AdjustmentType", "AdjustmentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("CashBasis", "CashBasis"), New System.Data.Common.DataColumnMapping("AdjustmentTypeID", "AdjustmentTypeID")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT AdjustmentType, Descr, GLAccountNum, NormalBalance, DebitAccount, CreditAc" &
    "count, CashBasis, AdjustmentTypeID FROM AdjustmentType ORDER BY AdjustmentType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(680, 309)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 0
        '
        'DsCodes
        '
        Me.DsCodes.DataSetName = "dsAdjustmentTypeCodes"
        Me.DsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCodes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colAdjustmentType)
        Me.dgCodes.Columns.Add(Me.colDescr)
        Me.dgCodes.Columns.Add(Me.colGLAccountNum)
        Me.dgCodes.Columns.Add(Me.colNormalBalance)
        Me.dgCodes.Columns.Add(Me.colDebitAccount)
        Me.dgCodes.Columns.Add(Me.colCreditAccount)
        Me.dgCodes.Columns.Add(Me.colCashBasis)
        Me.dgCodes.Columns.Add(Me.colAdjustmentTypeID)
        Me.dgCodes.ContextMenu = Me.ContextMenu1
        Me.dgCodes.DataMember = "AdjustmentType"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.DsCodes
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(16, 338)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(688, 291)
        Me.dgCodes.TabIndex = 1
        '
        'colAdjustmentType
        '
        Me.colAdjustmentType.Title = "Adjustment Type"
        Me.colAdjustmentType.VisibleIndex = 0
        Me.colAdjustmentType.Width = 214
        Me.colAdjustmentType.Initialize("AdjustmentType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 313
        Me.colDescr.Initialize("Descr")
        '
        'colGLAccountNum
        '
        Me.colGLAccountNum.Title = "Custom Field"
        Me.colGLAccountNum.VisibleIndex = 5
        Me.colGLAccountNum.Width = 143
        Me.colGLAccountNum.Initialize("GLAccountNum")
        '
        'colNormalBalance
        '
        Me.colNormalBalance.Title = "NormalBalance"
        Me.colNormalBalance.Visible = False
        Me.colNormalBalance.VisibleIndex = 6
        Me.colNormalBalance.Initialize("NormalBalance")
        '
        'colDebitAccount
        '
        Me.colDebitAccount.Title = "Debit Account"
        Me.colDebitAccount.VisibleIndex = 2
        Me.colDebitAccount.Width = 167
        Me.colDebitAccount.Initialize("DebitAccount")
        '
        'colCreditAccount
        '
        Me.colCreditAccount.Title = "Credit Account"
        Me.colCreditAccount.VisibleIndex = 3
        Me.colCreditAccount.Width = 181
        Me.colCreditAccount.Initialize("CreditAccount")
        '
        'colCashBasis
        '
        Me.colCashBasis.Title = "Cash Basis"
        Me.colCashBasis.VisibleIndex = 4
        Me.colCashBasis.Initialize("CashBasis")
        '
        'colAdjustmentTypeID
        '
        Me.colAdjustmentTypeID.Title = "Adjustment Type ID"
        Me.colAdjustmentTypeID.VisibleIndex = 7
        Me.colAdjustmentTypeID.Width = 154
        Me.colAdjustmentTypeID.Initialize("AdjustmentTypeID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustmentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GLAccountNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NormalBalance)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CashBasis)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustmentTypeID)
        '
        'celldataRowTemplate1AdjustmentType
        '
        Me.celldataRowTemplate1AdjustmentType.Initialize("AdjustmentType")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1GLAccountNum
        '
        Me.celldataRowTemplate1GLAccountNum.Initialize("GLAccountNum")
        '
        'celldataRowTemplate1NormalBalance
        '
        Me.celldataRowTemplate1NormalBalance.Initialize("NormalBalance")
        '
        'celldataRowTemplate1DebitAccount
        '
        Me.celldataRowTemplate1DebitAccount.Initialize("DebitAccount")
        '
        'celldataRowTemplate1CreditAccount
        '
        Me.celldataRowTemplate1CreditAccount.Initialize("CreditAccount")
        '
        'celldataRowTemplate1CashBasis
        '
        Me.celldataRowTemplate1CashBasis.Initialize("CashBasis")
        '
        'celldataRowTemplate1AdjustmentTypeID
        '
        Me.celldataRowTemplate1AdjustmentTypeID.Initialize("AdjustmentTypeID")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustmentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GLAccountNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NormalBalance)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CashBasis)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustmentTypeID)
        '
        'cellColumnManagerRow1AdjustmentType
        '
        Me.cellColumnManagerRow1AdjustmentType.Initialize("AdjustmentType")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1GLAccountNum
        '
        Me.cellColumnManagerRow1GLAccountNum.Initialize("GLAccountNum")
        '
        'cellColumnManagerRow1NormalBalance
        '
        Me.cellColumnManagerRow1NormalBalance.Initialize("NormalBalance")
        '
        'cellColumnManagerRow1DebitAccount
        '
        Me.cellColumnManagerRow1DebitAccount.Initialize("DebitAccount")
        '
        'cellColumnManagerRow1CreditAccount
        '
        Me.cellColumnManagerRow1CreditAccount.Initialize("CreditAccount")
        '
        'cellColumnManagerRow1CashBasis
        '
        Me.cellColumnManagerRow1CashBasis.Initialize("CashBasis")
        '
        'cellColumnManagerRow1AdjustmentTypeID
        '
        Me.cellColumnManagerRow1AdjustmentTypeID.Initialize("AdjustmentTypeID")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 313)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 14)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Adjustment Types:"
        '
        'frmAdjustmentTypeCodes
        '
        Me.ClientSize = New System.Drawing.Size(720, 639)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dgCodes)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAdjustmentTypeCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjustment Type Codes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
