<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnappliedPaymentInsert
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

    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRefno As System.Windows.Forms.TextBox
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCheckNum As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents dtePaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCreditCardNum As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblZipExt As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtValidThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtNameOnCard As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtPhonenum As System.Windows.Forms.TextBox
    Friend WithEvents ddPaymentSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents daPaymentTypePickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsPaymentTypePickList1 As Belbenix.dsPaymentTypePickList
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdProcessCreditCard As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dteApplyDate As System.Windows.Forms.DateTimePicker

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUnappliedPaymentInsert))
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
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
        Me.dtePaymentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCheckNum = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.txtCreditCardNum = New System.Windows.Forms.TextBox()
        Me.txtValidThrough = New System.Windows.Forms.TextBox()
        Me.txtNameOnCard = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPhonenum = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddPaymentSource = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.daPaymentTypePickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdProcessCreditCard = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddPaymentType
        '
        Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1
        Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentType.Location = New System.Drawing.Point(13, 125)
        Me.ddPaymentType.MaxLength = 100
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(352, 26)
        Me.ddPaymentType.TabIndex = 0
        Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
        '
        'DsPaymentTypePickList1
        '
        Me.DsPaymentTypePickList1.DataSetName = "dsPaymentTypePickList"
        Me.DsPaymentTypePickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtRefno
        '
        Me.txtRefno.Location = New System.Drawing.Point(381, 205)
        Me.txtRefno.MaxLength = 100
        Me.txtRefno.Name = "txtRefno"
        Me.txtRefno.Size = New System.Drawing.Size(184, 26)
        Me.txtRefno.TabIndex = 6
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(13, 205)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 26)
        Me.txtAmount.TabIndex = 4
        Me.txtAmount.Text = "0.00"
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(20, 467)
        Me.txtNotes.MaxLength = 254
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(673, 59)
        Me.txtNotes.TabIndex = 7
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(16, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(240, 0)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Payment Type"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(381, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Reference Number"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 445)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(288, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Notes"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Amount"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(328, 16)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "New Unapplied Payment"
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
        Me.Label10.Location = New System.Drawing.Point(381, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(328, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Invoice Number ( For informational purposes only)"
        Me.Label10.Visible = False
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.Location = New System.Drawing.Point(381, 85)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.ReadOnly = True
        Me.txtInvoiceNum.Size = New System.Drawing.Size(184, 26)
        Me.txtInvoiceNum.TabIndex = 20
        Me.txtInvoiceNum.Text = "0"
        Me.txtInvoiceNum.Visible = False
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(128, 0)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(104, 23)
        Me.cmdDone.TabIndex = 9
        Me.cmdDone.Text = "Done"
        '
        'dtePaymentDate
        '
        Me.dtePaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtePaymentDate.Location = New System.Drawing.Point(245, 164)
        Me.dtePaymentDate.Name = "dtePaymentDate"
        Me.dtePaymentDate.Size = New System.Drawing.Size(120, 26)
        Me.dtePaymentDate.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(245, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Payment Date"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(157, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Check Number"
        '
        'txtCheckNum
        '
        Me.txtCheckNum.Location = New System.Drawing.Point(157, 205)
        Me.txtCheckNum.MaxLength = 100
        Me.txtCheckNum.Name = "txtCheckNum"
        Me.txtCheckNum.Size = New System.Drawing.Size(208, 26)
        Me.txtCheckNum.TabIndex = 5
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(13, 45)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(100, 26)
        Me.txtProfileID.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "ProfileID"
        '
        'lblProfileName
        '
        Me.lblProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(133, 45)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(552, 16)
        Me.lblProfileName.TabIndex = 29
        '
        'txtCreditCardNum
        '
        Me.txtCreditCardNum.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCreditCardNum.Location = New System.Drawing.Point(16, 40)
        Me.txtCreditCardNum.MaxLength = 50
        Me.txtCreditCardNum.Name = "txtCreditCardNum"
        Me.txtCreditCardNum.ReadOnly = True
        Me.txtCreditCardNum.Size = New System.Drawing.Size(379, 26)
        Me.txtCreditCardNum.TabIndex = 0
        '
        'txtValidThrough
        '
        Me.txtValidThrough.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtValidThrough.Location = New System.Drawing.Point(432, 40)
        Me.txtValidThrough.MaxLength = 50
        Me.txtValidThrough.Name = "txtValidThrough"
        Me.txtValidThrough.ReadOnly = True
        Me.txtValidThrough.Size = New System.Drawing.Size(184, 26)
        Me.txtValidThrough.TabIndex = 8
        '
        'txtNameOnCard
        '
        Me.txtNameOnCard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtNameOnCard.Location = New System.Drawing.Point(16, 80)
        Me.txtNameOnCard.MaxLength = 254
        Me.txtNameOnCard.Name = "txtNameOnCard"
        Me.txtNameOnCard.ReadOnly = True
        Me.txtNameOnCard.Size = New System.Drawing.Size(379, 26)
        Me.txtNameOnCard.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(16, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 16)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Credit Card Number"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(432, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Valid Through"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(16, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 16)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Name On Card"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label13.Location = New System.Drawing.Point(16, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 16)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Billing Address 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAddress1.Location = New System.Drawing.Point(16, 120)
        Me.txtAddress1.MaxLength = 254
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(379, 26)
        Me.txtAddress1.TabIndex = 2
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAddress2.Location = New System.Drawing.Point(16, 144)
        Me.txtAddress2.MaxLength = 254
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(379, 26)
        Me.txtAddress2.TabIndex = 3
        '
        'txtZipExt
        '
        Me.txtZipExt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtZipExt.Location = New System.Drawing.Point(347, 184)
        Me.txtZipExt.MaxLength = 10
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.ReadOnly = True
        Me.txtZipExt.Size = New System.Drawing.Size(48, 26)
        Me.txtZipExt.TabIndex = 7
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtZip.Location = New System.Drawing.Point(232, 184)
        Me.txtZip.MaxLength = 20
        Me.txtZip.Name = "txtZip"
        Me.txtZip.ReadOnly = True
        Me.txtZip.Size = New System.Drawing.Size(109, 26)
        Me.txtZip.TabIndex = 6
        '
        'ddState
        '
        Me.ddState.Enabled = False
        Me.ddState.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.ddState.Location = New System.Drawing.Point(136, 184)
        Me.ddState.MaxLength = 10
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(80, 26)
        Me.ddState.TabIndex = 5
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCity.Location = New System.Drawing.Point(16, 184)
        Me.txtCity.MaxLength = 100
        Me.txtCity.Name = "txtCity"
        Me.txtCity.ReadOnly = True
        Me.txtCity.Size = New System.Drawing.Size(112, 26)
        Me.txtCity.TabIndex = 4
        '
        'lblZip
        '
        Me.lblZip.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblZip.Location = New System.Drawing.Point(232, 168)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(109, 16)
        Me.lblZip.TabIndex = 118
        Me.lblZip.Text = "Zip/Postal Code"
        '
        'lblCity
        '
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblCity.Location = New System.Drawing.Point(16, 168)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(64, 16)
        Me.lblCity.TabIndex = 117
        Me.lblCity.Text = "City"
        '
        'lblZipExt
        '
        Me.lblZipExt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblZipExt.Location = New System.Drawing.Point(344, 168)
        Me.lblZipExt.Name = "lblZipExt"
        Me.lblZipExt.Size = New System.Drawing.Size(64, 16)
        Me.lblZipExt.TabIndex = 116
        Me.lblZipExt.Text = "Zip Ext"
        '
        'lblState
        '
        Me.lblState.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblState.Location = New System.Drawing.Point(136, 168)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(90, 16)
        Me.lblState.TabIndex = 115
        Me.lblState.Text = "State/Prov"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPhonenum)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtPIN)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtNameOnCard)
        Me.GroupBox1.Controls.Add(Me.txtCreditCardNum)
        Me.GroupBox1.Controls.Add(Me.txtAddress2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAddress1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtValidThrough)
        Me.GroupBox1.Controls.Add(Me.txtZipExt)
        Me.GroupBox1.Controls.Add(Me.txtZip)
        Me.GroupBox1.Controls.Add(Me.ddState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblZip)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.lblZipExt)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 229)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 216)
        Me.GroupBox1.TabIndex = 119
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Credit Card Information"
        '
        'txtPhonenum
        '
        Me.txtPhonenum.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPhonenum.Location = New System.Drawing.Point(432, 120)
        Me.txtPhonenum.MaxLength = 50
        Me.txtPhonenum.Name = "txtPhonenum"
        Me.txtPhonenum.ReadOnly = True
        Me.txtPhonenum.Size = New System.Drawing.Size(184, 26)
        Me.txtPhonenum.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(432, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 122
        Me.Label16.Text = "Phone Number"
        '
        'txtPIN
        '
        Me.txtPIN.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPIN.Location = New System.Drawing.Point(432, 80)
        Me.txtPIN.MaxLength = 100
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.ReadOnly = True
        Me.txtPIN.Size = New System.Drawing.Size(184, 26)
        Me.txtPIN.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(432, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 16)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "PIN/Secret Code"
        '
        'ddPaymentSource
        '
        Me.ddPaymentSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentSource.Location = New System.Drawing.Point(13, 164)
        Me.ddPaymentSource.MaxLength = 100
        Me.ddPaymentSource.Name = "ddPaymentSource"
        Me.ddPaymentSource.Size = New System.Drawing.Size(184, 26)
        Me.ddPaymentSource.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(13, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 16)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "Payment Source"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(13, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 16)
        Me.Label17.TabIndex = 123
        Me.Label17.Text = "Batch Number"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(13, 85)
        Me.txtBatchNumber.MaxLength = 100
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.ReadOnly = True
        Me.txtBatchNumber.Size = New System.Drawing.Size(184, 26)
        Me.txtBatchNumber.TabIndex = 122
        '
        'daPaymentTypePickList
        '
        Me.daPaymentTypePickList.DeleteCommand = Me.SqlDeleteCommand1
        Me.daPaymentTypePickList.InsertCommand = Me.SqlInsertCommand1
        Me.daPaymentTypePickList.SelectCommand = Me.SqlSelectCommand1
        Me.daPaymentTypePickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType")})})
        Me.daPaymentTypePickList.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM PaymentTypes WHERE (PaymentTypeID = @Original_PaymentTypeID) AND (Pa" & _
    "ymentType = @Original_PaymentType OR @Original_PaymentType IS NULL AND PaymentTy" & _
    "pe IS NULL)"
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO PaymentTypes(PaymentType) VALUES (@PaymentType); SELECT PaymentTypeI" & _
    "D, PaymentType FROM PaymentTypes WHERE (PaymentTypeID = @@IDENTITY)"
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT PaymentTypeID, PaymentType FROM PaymentTypes"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType"), New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@PaymentTypeID", System.Data.SqlDbType.Int, 4, "PaymentTypeID")})
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(381, 148)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 16)
        Me.Label19.TabIndex = 127
        Me.Label19.Text = "Apply Date"
        '
        'dteApplyDate
        '
        Me.dteApplyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteApplyDate.Location = New System.Drawing.Point(381, 164)
        Me.dteApplyDate.Name = "dteApplyDate"
        Me.dteApplyDate.Size = New System.Drawing.Size(128, 26)
        Me.dteApplyDate.TabIndex = 3
        '
        'cmdProcessCreditCard
        '
        Me.cmdProcessCreditCard.Enabled = False
        Me.cmdProcessCreditCard.Location = New System.Drawing.Point(381, 125)
        Me.cmdProcessCreditCard.Name = "cmdProcessCreditCard"
        Me.cmdProcessCreditCard.Size = New System.Drawing.Size(152, 23)
        Me.cmdProcessCreditCard.TabIndex = 128
        Me.cmdProcessCreditCard.Text = "Process Credit Card"
        Me.cmdProcessCreditCard.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdProcessCreditCard)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.ddPaymentType)
        Me.Panel1.Controls.Add(Me.dteApplyDate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtBatchNumber)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtProfileID)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtCheckNum)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtInvoiceNum)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.dtePaymentDate)
        Me.Panel1.Controls.Add(Me.txtAmount)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtRefno)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblProfileName)
        Me.Panel1.Controls.Add(Me.ddPaymentSource)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 467)
        Me.Panel1.TabIndex = 129
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Controls.Add(Me.cmdDone)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 526)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(712, 31)
        Me.Panel2.TabIndex = 130
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 467)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(20, 59)
        Me.Panel3.TabIndex = 131
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(693, 467)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(19, 59)
        Me.Panel4.TabIndex = 132
        '
        'frmUnappliedPaymentInsert
        '
        Me.ClientSize = New System.Drawing.Size(712, 557)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmUnappliedPaymentInsert"
        Me.Text = "New Unapplied Payment"
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
