<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAdjustmentInsert
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ddAdjustmentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtRefno As System.Windows.Forms.TextBox
    Public WithEvents txtAmount As System.Windows.Forms.TextBox
    Public WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
    Public WithEvents txtPaymentID As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents daAdjustmentTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsAdjustmentTypes1 As Belbenix.dsAdjustmentTypes
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dteApplyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtUnappliedPaymentID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents txtInvoiceLineItemID As System.Windows.Forms.TextBox
    Friend WithEvents dteAdjustmentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdjustmentInsert))
        Me.ddAdjustmentType = New System.Windows.Forms.ComboBox()
        Me.DsAdjustmentTypes1 = New Belbenix.dsAdjustmentTypes()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.dteAdjustmentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPaymentID = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.daAdjustmentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnappliedPaymentID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtInvoiceLineItemID = New System.Windows.Forms.TextBox()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddAdjustmentType
        '
        Me.ddAdjustmentType.DataSource = Me.DsAdjustmentTypes1
        Me.ddAdjustmentType.DisplayMember = "AdjustmentType.AdjustmentType"
        Me.ddAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdjustmentType.Location = New System.Drawing.Point(16, 56)
        Me.ddAdjustmentType.MaxLength = 100
        Me.ddAdjustmentType.Name = "ddAdjustmentType"
        Me.ddAdjustmentType.Size = New System.Drawing.Size(352, 22)
        Me.ddAdjustmentType.TabIndex = 0
        Me.ddAdjustmentType.ValueMember = "AdjustmentType.AdjustmentTypeID"
        '
        'DsAdjustmentTypes1
        '
        Me.DsAdjustmentTypes1.DataSetName = "dsAdjustmentTypes"
        Me.DsAdjustmentTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsAdjustmentTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtRefno
        '
        Me.txtRefno.Location = New System.Drawing.Point(152, 136)
        Me.txtRefno.Name = "txtRefno"
        Me.txtRefno.Size = New System.Drawing.Size(216, 22)
        Me.txtRefno.TabIndex = 1
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(16, 136)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 22)
        Me.txtAmount.TabIndex = 5
        Me.txtAmount.Text = "0.00"
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(16, 312)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(672, 136)
        Me.txtDescr.TabIndex = 7
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(16, 456)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(240, 456)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Adjustment Type"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(152, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Reference Number"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 296)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(288, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Description"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Amount"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(328, 16)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "New Adjustment"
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
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Invoice Number"
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.Location = New System.Drawing.Point(16, 216)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.ReadOnly = True
        Me.txtInvoiceNum.Size = New System.Drawing.Size(120, 22)
        Me.txtInvoiceNum.TabIndex = 20
        Me.txtInvoiceNum.Text = "0"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(128, 456)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(104, 23)
        Me.cmdDone.TabIndex = 22
        Me.cmdDone.Text = "Done"
        '
        'dteAdjustmentDate
        '
        Me.dteAdjustmentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteAdjustmentDate.Location = New System.Drawing.Point(16, 96)
        Me.dteAdjustmentDate.Name = "dteAdjustmentDate"
        Me.dteAdjustmentDate.Size = New System.Drawing.Size(120, 22)
        Me.dteAdjustmentDate.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Adjustment Date"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Payment ID"
        '
        'txtPaymentID
        '
        Me.txtPaymentID.Location = New System.Drawing.Point(16, 176)
        Me.txtPaymentID.Name = "txtPaymentID"
        Me.txtPaymentID.ReadOnly = True
        Me.txtPaymentID.Size = New System.Drawing.Size(120, 22)
        Me.txtPaymentID.TabIndex = 25
        Me.txtPaymentID.Text = "0"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(16, 256)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(120, 22)
        Me.txtProfileID.TabIndex = 27
        Me.txtProfileID.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "ProfileID"
        '
        'lblProfileName
        '
        Me.lblProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(240, 256)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(448, 16)
        Me.lblProfileName.TabIndex = 29
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(136, 256)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 48
        Me.cmdProfileLookUp.Text = "..."
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(168, 256)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(56, 23)
        Me.cmdNone.TabIndex = 49
        Me.cmdNone.Text = "None"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(384, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 16)
        Me.Label17.TabIndex = 125
        Me.Label17.Text = "Batch Number"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(384, 136)
        Me.txtBatchNumber.MaxLength = 100
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.ReadOnly = True
        Me.txtBatchNumber.Size = New System.Drawing.Size(160, 22)
        Me.txtBatchNumber.TabIndex = 124
        '
        'daAdjustmentTypes
        '
        Me.daAdjustmentTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAdjustmentTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daAdjustmentTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daAdjustmentTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdjustmentType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AdjustmentTypeID", "AdjustmentTypeID"), New System.Data.Common.DataColumnMapping("AdjustmentType", "AdjustmentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daAdjustmentTypes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT AdjustmentTypeID, AdjustmentType, Descr, GLAccountNum, NormalBalance, Dat" &
    "eCreated, DateChanged FROM AdjustmentType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", System.Data.SqlDbType.Int, 4, "AdjustmentTypeID")})
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(152, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Apply Date"
        '
        'dteApplyDate
        '
        Me.dteApplyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteApplyDate.Location = New System.Drawing.Point(152, 96)
        Me.dteApplyDate.Name = "dteApplyDate"
        Me.dteApplyDate.Size = New System.Drawing.Size(128, 22)
        Me.dteApplyDate.TabIndex = 126
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(152, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 16)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Unapplied Payment ID"
        '
        'txtUnappliedPaymentID
        '
        Me.txtUnappliedPaymentID.Location = New System.Drawing.Point(152, 176)
        Me.txtUnappliedPaymentID.Name = "txtUnappliedPaymentID"
        Me.txtUnappliedPaymentID.ReadOnly = True
        Me.txtUnappliedPaymentID.Size = New System.Drawing.Size(136, 22)
        Me.txtUnappliedPaymentID.TabIndex = 128
        Me.txtUnappliedPaymentID.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(152, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(208, 16)
        Me.Label11.TabIndex = 131
        Me.Label11.Text = "Invoice Line Item ID"
        '
        'txtInvoiceLineItemID
        '
        Me.txtInvoiceLineItemID.Location = New System.Drawing.Point(152, 216)
        Me.txtInvoiceLineItemID.Name = "txtInvoiceLineItemID"
        Me.txtInvoiceLineItemID.ReadOnly = True
        Me.txtInvoiceLineItemID.Size = New System.Drawing.Size(136, 22)
        Me.txtInvoiceLineItemID.TabIndex = 130
        Me.txtInvoiceLineItemID.Text = "0"
        '
        'frmAdjustmentInsert
        '
        Me.ClientSize = New System.Drawing.Size(712, 493)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtInvoiceLineItemID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnappliedPaymentID)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dteApplyDate)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtBatchNumber)
        Me.Controls.Add(Me.cmdNone)
        Me.Controls.Add(Me.cmdProfileLookUp)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPaymentID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dteAdjustmentDate)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtInvoiceNum)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtRefno)
        Me.Controls.Add(Me.ddAdjustmentType)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAdjustmentInsert"
        Me.Text = "New Adjustment"
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
