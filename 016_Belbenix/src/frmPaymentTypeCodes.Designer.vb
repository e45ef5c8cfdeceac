<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentTypeCodes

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentTypeCodes))
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkCashType = New System.Windows.Forms.CheckBox()
        Me.chkCheckType = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddCCGateway = New System.Windows.Forms.ComboBox()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkCreditCardType = New System.Windows.Forms.CheckBox()
        Me.ddCreditAccount = New System.Windows.Forms.ComboBox()
        Me.ddDebitAccount = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkCashBasis = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdoCredit = New System.Windows.Forms.RadioButton()
        Me.rdoDebit = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGLAccount = New System.Windows.Forms.TextBox()
        Me.txtPaymentTypeID = New System.Windows.Forms.TextBox()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colPaymentType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colGLAccountNum = New Xceed.Grid.DataBoundColumn()
        Me.colNormalBalance = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCashBasis = New Xceed.Grid.DataBoundColumn()
        Me.colCreditCardType = New Xceed.Grid.DataBoundColumn()
        Me.colAccountingPackageID = New Xceed.Grid.DataBoundColumn()
        Me.colCheckType = New Xceed.Grid.DataBoundColumn()
        Me.colCashType = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1PaymentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GLAccountNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NormalBalance = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CashBasis = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditCardType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AccountingPackageID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CheckType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CashType = New Xceed.Grid.DataCell()
        Me.dsCodes = New Belbenix.dsPaymentTypeCodes()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1PaymentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GLAccountNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NormalBalance = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CashBasis = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditCardType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AccountingPackageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CheckType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CashType = New Xceed.Grid.ColumnManagerCell()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkACHType = New System.Windows.Forms.CheckBox()
        Me.ddIntacctDepartments = New System.Windows.Forms.ComboBox()
        Me.ddIntacctLocations = New System.Windows.Forms.ComboBox()
        Me.lblIntacctDepartments = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctDepartments = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctDepartmentsFailed = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctLocationsFailed = New System.Windows.Forms.Label()
        Me.lblLoadingIntacctLocations = New System.Windows.Forms.Label()
        Me.lblIntacctLocations = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(16, 26)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(120, 26)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(224, 26)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(328, 26)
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
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "PAYMENT TYPE CODES:"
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
        Me.txtDescr.Size = New System.Drawing.Size(360, 22)
        Me.txtDescr.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkACHType)
        Me.GroupBox1.Controls.Add(Me.chkCashType)
        Me.GroupBox1.Controls.Add(Me.chkCheckType)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ddCCGateway)
        Me.GroupBox1.Controls.Add(Me.ddAccountingPackage)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.chkCreditCardType)
        Me.GroupBox1.Controls.Add(Me.ddCreditAccount)
        Me.GroupBox1.Controls.Add(Me.ddDebitAccount)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkCashBasis)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.rdoCredit)
        Me.GroupBox1.Controls.Add(Me.rdoDebit)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtGLAccount)
        Me.GroupBox1.Controls.Add(Me.txtPaymentTypeID)
        Me.GroupBox1.Controls.Add(Me.lblIntacctLocations)
        Me.GroupBox1.Controls.Add(Me.lblLoadingIntacctLocationsFailed)
        Me.GroupBox1.Controls.Add(Me.lblLoadingIntacctLocations)
        Me.GroupBox1.Controls.Add(Me.lblLoadingIntacctDepartmentsFailed)
        Me.GroupBox1.Controls.Add(Me.lblLoadingIntacctDepartments)
        Me.GroupBox1.Controls.Add(Me.lblIntacctDepartments)
        Me.GroupBox1.Controls.Add(Me.ddIntacctLocations)
        Me.GroupBox1.Controls.Add(Me.ddIntacctDepartments)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(688, 298)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code"
        '
        'chkCashType
        '
        Me.chkCashType.AutoSize = True
        Me.chkCashType.Location = New System.Drawing.Point(250, 184)
        Me.chkCashType.Name = "chkCashType"
        Me.chkCashType.Size = New System.Drawing.Size(92, 18)
        Me.chkCashType.TabIndex = 55
        Me.chkCashType.Text = "Cash Type"
        '
        'chkCheckType
        '
        Me.chkCheckType.AutoSize = True
        Me.chkCheckType.Location = New System.Drawing.Point(146, 184)
        Me.chkCheckType.Name = "chkCheckType"
        Me.chkCheckType.Size = New System.Drawing.Size(98, 18)
        Me.chkCheckType.TabIndex = 54
        Me.chkCheckType.Text = "Check Type"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 14)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Credit Card Gateway"
        '
        'ddCCGateway
        '
        Me.ddCCGateway.DropDownHeight = 232
        Me.ddCCGateway.DropDownWidth = 500
        Me.ddCCGateway.IntegralHeight = False
        Me.ddCCGateway.Location = New System.Drawing.Point(8, 222)
        Me.ddCCGateway.Name = "ddCCGateway"
        Me.ddCCGateway.Size = New System.Drawing.Size(664, 22)
        Me.ddCCGateway.TabIndex = 52
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(8, 118)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(664, 22)
        Me.ddAccountingPackage.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 101)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(660, 14)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Accounting Package (posted transactions with this payment type will be sent to th" &
    "e specified package):"
        '
        'chkCreditCardType
        '
        Me.chkCreditCardType.AutoSize = True
        Me.chkCreditCardType.Location = New System.Drawing.Point(8, 184)
        Me.chkCreditCardType.Name = "chkCreditCardType"
        Me.chkCreditCardType.Size = New System.Drawing.Size(132, 18)
        Me.chkCreditCardType.TabIndex = 2
        Me.chkCreditCardType.Text = "Credit Card Type"
        '
        'ddCreditAccount
        '
        Me.ddCreditAccount.DropDownHeight = 224
        Me.ddCreditAccount.DropDownWidth = 500
        Me.ddCreditAccount.IntegralHeight = False
        Me.ddCreditAccount.Location = New System.Drawing.Point(251, 156)
        Me.ddCreditAccount.Name = "ddCreditAccount"
        Me.ddCreditAccount.Size = New System.Drawing.Size(224, 22)
        Me.ddCreditAccount.TabIndex = 8
        '
        'ddDebitAccount
        '
        Me.ddDebitAccount.DropDownHeight = 232
        Me.ddDebitAccount.DropDownWidth = 500
        Me.ddDebitAccount.IntegralHeight = False
        Me.ddDebitAccount.Location = New System.Drawing.Point(8, 156)
        Me.ddDebitAccount.Name = "ddDebitAccount"
        Me.ddDebitAccount.Size = New System.Drawing.Size(232, 22)
        Me.ddDebitAccount.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(552, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Payment Type ID"
        '
        'chkCashBasis
        '
        Me.chkCashBasis.Location = New System.Drawing.Point(8, 68)
        Me.chkCashBasis.Name = "chkCashBasis"
        Me.chkCashBasis.Size = New System.Drawing.Size(96, 24)
        Me.chkCashBasis.TabIndex = 3
        Me.chkCashBasis.Text = "Cash Basis"
        Me.chkCashBasis.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(248, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Credit Account"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Debit Account"
        '
        'rdoCredit
        '
        Me.rdoCredit.Location = New System.Drawing.Point(421, 71)
        Me.rdoCredit.Name = "rdoCredit"
        Me.rdoCredit.Size = New System.Drawing.Size(64, 16)
        Me.rdoCredit.TabIndex = 5
        Me.rdoCredit.Text = "Credit"
        Me.rdoCredit.Visible = False
        '
        'rdoDebit
        '
        Me.rdoDebit.Checked = True
        Me.rdoDebit.Location = New System.Drawing.Point(344, 71)
        Me.rdoDebit.Name = "rdoDebit"
        Me.rdoDebit.Size = New System.Drawing.Size(61, 16)
        Me.rdoDebit.TabIndex = 4
        Me.rdoDebit.TabStop = True
        Me.rdoDebit.Text = "Debit"
        Me.rdoDebit.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(168, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 14)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Normal Account Balance"
        Me.Label8.Visible = False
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
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Payment Type"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(481, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Custom Field"
        '
        'txtGLAccount
        '
        Me.txtGLAccount.Location = New System.Drawing.Point(481, 156)
        Me.txtGLAccount.Name = "txtGLAccount"
        Me.txtGLAccount.Size = New System.Drawing.Size(191, 22)
        Me.txtGLAccount.TabIndex = 9
        '
        'txtPaymentTypeID
        '
        Me.txtPaymentTypeID.Location = New System.Drawing.Point(552, 40)
        Me.txtPaymentTypeID.Name = "txtPaymentTypeID"
        Me.txtPaymentTypeID.ReadOnly = True
        Me.txtPaymentTypeID.Size = New System.Drawing.Size(120, 22)
        Me.txtPaymentTypeID.TabIndex = 10
        Me.txtPaymentTypeID.TabStop = False
        '
        'lblIntacctDepartments
        '
        Me.lblIntacctDepartments.AutoSize = True
        Me.lblIntacctDepartments.Location = New System.Drawing.Point(6, 250)
        Me.lblIntacctDepartments.Name = "lblIntacctDepartments"
        Me.lblIntacctDepartments.Size = New System.Drawing.Size(136, 14)
        Me.lblIntacctDepartments.TabIndex = 57
        Me.lblIntacctDepartments.Text = "Departments"
        Me.lblIntacctDepartments.Visible = False
        '
        'ddIntacctDepartments
        '
        Me.ddIntacctDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddIntacctDepartments.FormattingEnabled = True
        Me.ddIntacctDepartments.Location = New System.Drawing.Point(6, 268)
        Me.ddIntacctDepartments.Name = "ddIntacctDepartments"
        Me.ddIntacctDepartments.Size = New System.Drawing.Size(322, 22)
        Me.ddIntacctDepartments.TabIndex = 57
        Me.ddIntacctDepartments.Visible = False
        Me.ddIntacctDepartments.BringToFront()
        '
        'lblLoadingIntacctDepartments
        '
        Me.lblLoadingIntacctDepartments.AutoSize = False
        Me.lblLoadingIntacctDepartments.Location = New System.Drawing.Point(6, 268)
        Me.lblLoadingIntacctDepartments.Name = "lblLoadingIntacctDepartments"
        Me.lblLoadingIntacctDepartments.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctDepartments.TabIndex = 59
        Me.lblLoadingIntacctDepartments.Text = "Loading..."
        Me.lblLoadingIntacctDepartments.Visible = False
        '
        'lblLoadingIntacctDepartmentsFailed
        '
        Me.lblLoadingIntacctDepartmentsFailed.AutoSize = False
        Me.lblLoadingIntacctDepartmentsFailed.Location = New System.Drawing.Point(6, 268)
        Me.lblLoadingIntacctDepartmentsFailed.Name = "lblLoadingIntacctDepartmentsFailed"
        Me.lblLoadingIntacctDepartmentsFailed.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctDepartmentsFailed.TabIndex = 60
        Me.lblLoadingIntacctDepartmentsFailed.Text = "Failed to load."
        Me.lblLoadingIntacctDepartmentsFailed.Visible = False
        '
        'lblIntacctLocations
        '
        Me.lblIntacctLocations.AutoSize = True
        Me.lblIntacctLocations.Location = New System.Drawing.Point(350, 250)
        Me.lblIntacctLocations.Name = "lblIntacctLocations"
        Me.lblIntacctLocations.Size = New System.Drawing.Size(60, 14)
        Me.lblIntacctLocations.TabIndex = 58
        Me.lblIntacctLocations.Text = "Location"
        Me.lblIntacctLocations.Visible = False
        '
        'ddIntacctLocations
        '
        Me.ddIntacctLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddIntacctLocations.FormattingEnabled = True
        Me.ddIntacctLocations.Location = New System.Drawing.Point(350, 268)
        Me.ddIntacctLocations.Name = "ddIntacctLocations"
        Me.ddIntacctLocations.Size = New System.Drawing.Size(322, 22)
        Me.ddIntacctLocations.TabIndex = 61
        Me.ddIntacctLocations.Visible = False
        Me.ddIntacctLocations.BringToFront()
        '
        'lblLoadingIntacctLocations
        '
        Me.lblLoadingIntacctLocations.AutoSize = False
        Me.lblLoadingIntacctLocations.Location = New System.Drawing.Point(350, 268)
        Me.lblLoadingIntacctLocations.Name = "lblLoadingIntacctLocations"
        Me.lblLoadingIntacctLocations.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctLocations.TabIndex = 62
        Me.lblLoadingIntacctLocations.Text = "Loading..."
        Me.lblLoadingIntacctLocations.Visible = False
        '
        'lblLoadingIntacctLocationsFailed
        '
        Me.lblLoadingIntacctLocationsFailed.AutoSize = False
        Me.lblLoadingIntacctLocationsFailed.Location = New System.Drawing.Point(350, 268)
        Me.lblLoadingIntacctLocationsFailed.Name = "lblLoadingIntacctLocationsFailed"
        Me.lblLoadingIntacctLocationsFailed.Size = New System.Drawing.Size(322, 16)
        Me.lblLoadingIntacctLocationsFailed.TabIndex = 63
        Me.lblLoadingIntacctLocationsFailed.Text = "Failed to load."
        Me.lblLoadingIntacctLocationsFailed.Visible = False
        '
        'daCodes
        '
        Me.daCodes.SelectCommand = Me.SqlSelectCommand1
        Me.daCodes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("CashBasis", "CashBasis"), New System.Data.Common.DataColumnMapping("CreditCardType", "CreditCardType")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT PaymentType, Descr, GLAccountNum, NormalBalance, PaymentTypeID, DebitAccou" &
    "nt, CreditAccount, CashBasis, CreditCardType FROM PaymentTypes ORDER BY PaymentT" &
    "ype"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(680, 317)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 33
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
        Me.dgCodes.Columns.Add(Me.colPaymentType)
        Me.dgCodes.Columns.Add(Me.colDescr)
        Me.dgCodes.Columns.Add(Me.colGLAccountNum)
        Me.dgCodes.Columns.Add(Me.colNormalBalance)
        Me.dgCodes.Columns.Add(Me.colPaymentTypeID)
        Me.dgCodes.Columns.Add(Me.colDebitAccount)
        Me.dgCodes.Columns.Add(Me.colCreditAccount)
        Me.dgCodes.Columns.Add(Me.colCashBasis)
        Me.dgCodes.Columns.Add(Me.colCreditCardType)
        Me.dgCodes.Columns.Add(Me.colAccountingPackageID)
        Me.dgCodes.Columns.Add(Me.colCheckType)
        Me.dgCodes.Columns.Add(Me.colCashType)
        Me.dgCodes.ContextMenu = Me.ContextMenu1
        Me.dgCodes.DataMember = "PaymentTypes"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(16, 373)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(688, 237)
        Me.dgCodes.TabIndex = 35
        '
        'colPaymentType
        '
        Me.colPaymentType.Title = "Payment Type"
        Me.colPaymentType.VisibleIndex = 0
        Me.colPaymentType.Width = 223
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 309
        Me.colDescr.Initialize("Descr")
        '
        'colGLAccountNum
        '
        Me.colGLAccountNum.Title = "Custom Field"
        Me.colGLAccountNum.VisibleIndex = 4
        Me.colGLAccountNum.Width = 142
        Me.colGLAccountNum.Initialize("GLAccountNum")
        '
        'colNormalBalance
        '
        Me.colNormalBalance.Title = "NormalBalance"
        Me.colNormalBalance.Visible = False
        Me.colNormalBalance.VisibleIndex = 5
        Me.colNormalBalance.Initialize("NormalBalance")
        '
        'colPaymentTypeID
        '
        Me.colPaymentTypeID.Title = "Payment Type ID"
        Me.colPaymentTypeID.VisibleIndex = 7
        Me.colPaymentTypeID.Width = 163
        Me.colPaymentTypeID.Initialize("PaymentTypeID")
        '
        'colDebitAccount
        '
        Me.colDebitAccount.Title = "Debit Account"
        Me.colDebitAccount.VisibleIndex = 2
        Me.colDebitAccount.Width = 136
        Me.colDebitAccount.Initialize("DebitAccount")
        '
        'colCreditAccount
        '
        Me.colCreditAccount.Title = "Credit Account"
        Me.colCreditAccount.VisibleIndex = 3
        Me.colCreditAccount.Width = 155
        Me.colCreditAccount.Initialize("CreditAccount")
        '
        'colCashBasis
        '
        Me.colCashBasis.Title = "CashBasis"
        Me.colCashBasis.VisibleIndex = 6
        Me.colCashBasis.Initialize("CashBasis")
        '
        'colCreditCardType
        '
        Me.colCreditCardType.Title = "Credit Card Type"
        Me.colCreditCardType.VisibleIndex = 8
        Me.colCreditCardType.Width = 145
        Me.colCreditCardType.Initialize("CreditCardType")
        '
        'colAccountingPackageID
        '
        Me.colAccountingPackageID.Title = "Accounting Package ID"
        Me.colAccountingPackageID.VisibleIndex = 9
        Me.colAccountingPackageID.Width = 160
        Me.colAccountingPackageID.Initialize("AccountingPackageID")
        '
        'colCheckType
        '
        Me.colCheckType.Title = "CheckType"
        Me.colCheckType.VisibleIndex = 10
        Me.colCheckType.Initialize("CheckType")
        '
        'colCashType
        '
        Me.colCashType.Title = "CashType"
        Me.colCashType.VisibleIndex = 11
        Me.colCashType.Initialize("CashType")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GLAccountNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NormalBalance)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CashBasis)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditCardType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AccountingPackageID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CheckType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CashType)
        '
        'celldataRowTemplate1PaymentType
        '
        Me.celldataRowTemplate1PaymentType.Initialize("PaymentType")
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
        'celldataRowTemplate1PaymentTypeID
        '
        Me.celldataRowTemplate1PaymentTypeID.Initialize("PaymentTypeID")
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
        'celldataRowTemplate1CreditCardType
        '
        Me.celldataRowTemplate1CreditCardType.Initialize("CreditCardType")
        '
        'celldataRowTemplate1AccountingPackageID
        '
        Me.celldataRowTemplate1AccountingPackageID.Initialize("AccountingPackageID")
        '
        'celldataRowTemplate1CheckType
        '
        Me.celldataRowTemplate1CheckType.Initialize("CheckType")
        '
        'celldataRowTemplate1CashType
        '
        Me.celldataRowTemplate1CashType.Initialize("CashType")
        '
        'dsCodes
        '
        Me.dsCodes.DataSetName = "dsPaymentTypeCodes"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsCodes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GLAccountNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NormalBalance)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CashBasis)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditCardType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AccountingPackageID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CheckType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CashType)
        '
        'cellColumnManagerRow1PaymentType
        '
        Me.cellColumnManagerRow1PaymentType.Initialize("PaymentType")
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
        'cellColumnManagerRow1PaymentTypeID
        '
        Me.cellColumnManagerRow1PaymentTypeID.Initialize("PaymentTypeID")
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
        'cellColumnManagerRow1CreditCardType
        '
        Me.cellColumnManagerRow1CreditCardType.Initialize("CreditCardType")
        '
        'cellColumnManagerRow1AccountingPackageID
        '
        Me.cellColumnManagerRow1AccountingPackageID.Initialize("AccountingPackageID")
        '
        'cellColumnManagerRow1CheckType
        '
        Me.cellColumnManagerRow1CheckType.Initialize("CheckType")
        '
        'cellColumnManagerRow1CashType
        '
        Me.cellColumnManagerRow1CashType.Initialize("CashType")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 354)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(224, 16)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Payment Type Codes:"
        '
        'chkACHType
        '
        Me.chkACHType.AutoSize = True
        Me.chkACHType.Location = New System.Drawing.Point(348, 184)
        Me.chkACHType.Name = "chkACHType"
        Me.chkACHType.Size = New System.Drawing.Size(86, 18)
        Me.chkACHType.TabIndex = 56
        Me.chkACHType.Text = "ACH Type"
        Me.chkACHType.UseVisualStyleBackColor = True
        '
        'frmPaymentTypeCodes
        '
        Me.ClientSize = New System.Drawing.Size(720, 615)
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
        Me.Name = "frmPaymentTypeCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Type Codes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGLAccount As System.Windows.Forms.TextBox
    Friend WithEvents rdoCredit As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDebit As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentTypeID As System.Windows.Forms.TextBox
    Friend WithEvents chkCashBasis As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddCreditAccount As System.Windows.Forms.ComboBox
    Friend WithEvents ddDebitAccount As System.Windows.Forms.ComboBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dsCodes As Belbenix.dsPaymentTypeCodes
    Friend WithEvents colPaymentType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentType As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents colGLAccountNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1GLAccountNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1GLAccountNum As Xceed.Grid.DataCell
    Friend WithEvents colNormalBalance As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1NormalBalance As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1NormalBalance As Xceed.Grid.DataCell
    Friend WithEvents colPaymentTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentTypeID As Xceed.Grid.DataCell
    Friend WithEvents colDebitAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DebitAccount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DebitAccount As Xceed.Grid.DataCell
    Friend WithEvents colCreditAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CreditAccount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreditAccount As Xceed.Grid.DataCell
    Friend WithEvents colCashBasis As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CashBasis As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CashBasis As Xceed.Grid.DataCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents chkCreditCardType As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colCreditCardType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CreditCardType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents colAccountingPackageID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1AccountingPackageID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AccountingPackageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddCCGateway As System.Windows.Forms.ComboBox
    Friend WithEvents chkCashType As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckType As System.Windows.Forms.CheckBox
    Friend WithEvents colCheckType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCashType As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1CheckType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CashType As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CheckType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CashType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkACHType As System.Windows.Forms.CheckBox
    Friend WithEvents celldataRowTemplate1CreditCardType As Xceed.Grid.DataCell
    Friend WithEvents ddIntacctDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents ddIntacctLocations As ComboBox
    Friend WithEvents lblIntacctDepartments As Label
    Friend WithEvents lblLoadingIntacctDepartments As System.Windows.Forms.Label
    Friend WithEvents lblLoadingIntacctDepartmentsFailed As System.Windows.Forms.Label
    Friend WithEvents lblLoadingIntacctLocationsFailed As System.Windows.Forms.Label
    Friend WithEvents lblLoadingIntacctLocations As System.Windows.Forms.Label
    Friend WithEvents lblIntacctLocations As Label
End Class
