<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactsInsert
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

    Friend WithEvents ddContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactee As System.Windows.Forms.TextBox
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents lblContactee As System.Windows.Forms.Label
    Friend WithEvents lblTalkedWith As System.Windows.Forms.Label
    Friend WithEvents lblReminderDate As System.Windows.Forms.Label
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtReminderDate As System.Windows.Forms.TextBox
    Friend WithEvents dteReminderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkReminderDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblHidetxtReminderDate As System.Windows.Forms.Label
    Friend WithEvents ddTalkedWith As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents dteContactDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSalesID As System.Windows.Forms.TextBox
    Friend WithEvents chkCreateSales As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents chkPublic As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ddTaskType As System.Windows.Forms.ComboBox
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents ddUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim WC_ApplicationManager1 As BelreNo.WC_ApplicationManager = New BelreNo.WC_ApplicationManager()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactsInsert))
        Dim WC_SecurityManager1 As BelreNo.WC_SecurityManager = New BelreNo.WC_SecurityManager()
        Me.ddContactType = New System.Windows.Forms.ComboBox()
        Me.txtContactee = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.dteReminderDate = New System.Windows.Forms.DateTimePicker()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.lblContactee = New System.Windows.Forms.Label()
        Me.lblTalkedWith = New System.Windows.Forms.Label()
        Me.lblContactType = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.txtReminderDate = New System.Windows.Forms.TextBox()
        Me.chkReminderDate = New System.Windows.Forms.CheckBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblHidetxtReminderDate = New System.Windows.Forms.Label()
        Me.ddTalkedWith = New System.Windows.Forms.ComboBox()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.dteContactDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSalesID = New System.Windows.Forms.TextBox()
        Me.chkCreateSales = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTaskID = New System.Windows.Forms.TextBox()
        Me.chkPublic = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.ddTaskType = New System.Windows.Forms.ComboBox()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddContactType
        '
        Me.ddContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContactType.Location = New System.Drawing.Point(21, 117)
        Me.ddContactType.Name = "ddContactType"
        Me.ddContactType.Size = New System.Drawing.Size(184, 26)
        Me.ddContactType.TabIndex = 3
        '
        'txtContactee
        '
        Me.txtContactee.Location = New System.Drawing.Point(509, 117)
        Me.txtContactee.Name = "txtContactee"
        Me.txtContactee.Size = New System.Drawing.Size(232, 26)
        Me.txtContactee.TabIndex = 5
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(21, 49)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(88, 26)
        Me.txtProfileID.TabIndex = 0
        Me.txtProfileID.Text = "0"
        '
        'dteReminderDate
        '
        Me.dteReminderDate.Checked = False
        Me.dteReminderDate.Enabled = False
        Me.dteReminderDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteReminderDate.Location = New System.Drawing.Point(125, 37)
        Me.dteReminderDate.Name = "dteReminderDate"
        Me.dteReminderDate.Size = New System.Drawing.Size(149, 26)
        Me.dteReminderDate.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescr.Location = New System.Drawing.Point(20, 22)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(736, 91)
        Me.txtDescr.TabIndex = 0
        '
        'lblProfileID
        '
        Me.lblProfileID.Location = New System.Drawing.Point(21, 33)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Size = New System.Drawing.Size(100, 16)
        Me.lblProfileID.TabIndex = 30
        Me.lblProfileID.Text = "Profile ID"
        '
        'lblDescr
        '
        Me.lblDescr.Location = New System.Drawing.Point(21, 0)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(152, 16)
        Me.lblDescr.TabIndex = 32
        Me.lblDescr.Text = "Description"
        '
        'lblReminderDate
        '
        Me.lblReminderDate.Location = New System.Drawing.Point(122, 18)
        Me.lblReminderDate.Name = "lblReminderDate"
        Me.lblReminderDate.Size = New System.Drawing.Size(152, 16)
        Me.lblReminderDate.TabIndex = 33
        Me.lblReminderDate.Text = "Reminder Date"
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(21, 145)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(152, 16)
        Me.lblContactDate.TabIndex = 34
        Me.lblContactDate.Text = "Contact Date"
        '
        'lblContactee
        '
        Me.lblContactee.Location = New System.Drawing.Point(509, 97)
        Me.lblContactee.Name = "lblContactee"
        Me.lblContactee.Size = New System.Drawing.Size(152, 16)
        Me.lblContactee.TabIndex = 35
        Me.lblContactee.Text = "Contactee"
        '
        'lblTalkedWith
        '
        Me.lblTalkedWith.Location = New System.Drawing.Point(237, 97)
        Me.lblTalkedWith.Name = "lblTalkedWith"
        Me.lblTalkedWith.Size = New System.Drawing.Size(152, 16)
        Me.lblTalkedWith.TabIndex = 36
        Me.lblTalkedWith.Text = "Communicated  With:"
        '
        'lblContactType
        '
        Me.lblContactType.Location = New System.Drawing.Point(21, 97)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.Size = New System.Drawing.Size(152, 16)
        Me.lblContactType.TabIndex = 37
        Me.lblContactType.Text = "Contact Type"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'txtReminderDate
        '
        Me.txtReminderDate.Location = New System.Drawing.Point(471, 160)
        Me.txtReminderDate.Name = "txtReminderDate"
        Me.txtReminderDate.Size = New System.Drawing.Size(32, 26)
        Me.txtReminderDate.TabIndex = 44
        Me.txtReminderDate.Visible = False
        '
        'chkReminderDate
        '
        Me.chkReminderDate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReminderDate.Location = New System.Drawing.Point(14, 35)
        Me.chkReminderDate.Name = "chkReminderDate"
        Me.chkReminderDate.Size = New System.Drawing.Size(103, 24)
        Me.chkReminderDate.TabIndex = 0
        Me.chkReminderDate.Text = "Create Task"
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(109, 49)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 1
        Me.cmdProfileLookUp.Text = "..."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 16)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "INSERT A NEW CONTACT:"
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.Location = New System.Drawing.Point(149, 49)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(354, 19)
        Me.txtProfileName.TabIndex = 2
        Me.TabStop = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(21, 131)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(112, 23)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(139, 131)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'lblHidetxtReminderDate
        '
        Me.lblHidetxtReminderDate.Location = New System.Drawing.Point(501, 161)
        Me.lblHidetxtReminderDate.Name = "lblHidetxtReminderDate"
        Me.lblHidetxtReminderDate.Size = New System.Drawing.Size(56, 23)
        Me.lblHidetxtReminderDate.TabIndex = 62
        '
        'ddTalkedWith
        '
        Me.ddTalkedWith.Location = New System.Drawing.Point(237, 117)
        Me.ddTalkedWith.Name = "ddTalkedWith"
        Me.ddTalkedWith.Size = New System.Drawing.Size(232, 26)
        Me.ddTalkedWith.TabIndex = 4
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(257, 131)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(112, 23)
        Me.cmdDone.TabIndex = 3
        Me.cmdDone.Text = "Done"
        Me.cmdDone.Visible = False
        '
        'dteContactDate
        '
        Me.dteContactDate.Checked = False
        Me.dteContactDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteContactDate.Location = New System.Drawing.Point(21, 165)
        Me.dteContactDate.Name = "dteContactDate"
        Me.dteContactDate.Size = New System.Drawing.Size(184, 26)
        Me.dteContactDate.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtHomePhone)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtWorkPhone)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(509, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 56)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phone Info"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHomePhone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHomePhone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomePhone.Location = New System.Drawing.Point(96, 32)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.ReadOnly = True
        Me.txtHomePhone.Size = New System.Drawing.Size(152, 19)
        Me.txtHomePhone.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Home Phone"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Work Phone"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWorkPhone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWorkPhone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkPhone.Location = New System.Drawing.Point(96, 16)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.ReadOnly = True
        Me.txtWorkPhone.Size = New System.Drawing.Size(152, 19)
        Me.txtWorkPhone.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(21, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(21, 209)
        Me.txtSubject.MaxLength = 254
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(640, 26)
        Me.txtSubject.TabIndex = 10
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(509, 165)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(71, 26)
        Me.txtHours.TabIndex = 7
        Me.txtHours.Text = "0"
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(509, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "Hours"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(587, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 16)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Sales ID"
        '
        'txtSalesID
        '
        Me.txtSalesID.Location = New System.Drawing.Point(587, 165)
        Me.txtSalesID.Name = "txtSalesID"
        Me.txtSalesID.ReadOnly = True
        Me.txtSalesID.Size = New System.Drawing.Size(74, 26)
        Me.txtSalesID.TabIndex = 8
        Me.txtSalesID.Text = "0"
        Me.txtSalesID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCreateSales
        '
        Me.chkCreateSales.AutoSize = True
        Me.chkCreateSales.Location = New System.Drawing.Point(456, 132)
        Me.chkCreateSales.Name = "chkCreateSales"
        Me.chkCreateSales.Size = New System.Drawing.Size(285, 22)
        Me.chkCreateSales.TabIndex = 4
        Me.chkCreateSales.Text = "Create Sales Opportunity On Save"
        Me.chkCreateSales.UseVisualStyleBackColor = True
        Me.chkCreateSales.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(667, 145)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 16)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = "Task ID"
        '
        'txtTaskID
        '
        Me.txtTaskID.Location = New System.Drawing.Point(667, 165)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.ReadOnly = True
        Me.txtTaskID.Size = New System.Drawing.Size(74, 26)
        Me.txtTaskID.TabIndex = 9
        Me.txtTaskID.Text = "0"
        Me.txtTaskID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPublic
        '
        Me.chkPublic.AutoSize = True
        Me.chkPublic.Location = New System.Drawing.Point(679, 211)
        Me.chkPublic.Name = "chkPublic"
        Me.chkPublic.Size = New System.Drawing.Size(71, 22)
        Me.chkPublic.TabIndex = 11
        Me.chkPublic.Text = "Public"
        Me.chkPublic.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.lblUser)
        Me.GroupBox2.Controls.Add(Me.ddUser)
        Me.GroupBox2.Controls.Add(Me.ddTaskType)
        Me.GroupBox2.Controls.Add(Me.lblReminderDate)
        Me.GroupBox2.Controls.Add(Me.dteReminderDate)
        Me.GroupBox2.Controls.Add(Me.chkReminderDate)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(717, 75)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Task Information:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(280, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Task Type"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(493, 18)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 16)
        Me.lblUser.TabIndex = 87
        Me.lblUser.Text = "Assigned To"
        '
        'ddUser
        '
        Me.ddUser.DataSource = Me.DsUserPickList1
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUser.FormattingEnabled = True
        Me.ddUser.ItemHeight = 14
        Me.ddUser.Location = New System.Drawing.Point(496, 37)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(176, 26)
        Me.ddUser.TabIndex = 2
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.EnforceConstraints = False
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddTaskType
        '
        Me.ddTaskType.FormattingEnabled = True
        Me.ddTaskType.Location = New System.Drawing.Point(280, 37)
        Me.ddTaskType.Name = "ddTaskType"
        Me.ddTaskType.Size = New System.Drawing.Size(210, 26)
        Me.ddTaskType.TabIndex = 1
        '
        'ddProject
        '
        Me.ddProject.FormattingEnabled = True
        Me.ddProject.Location = New System.Drawing.Point(21, 22)
        Me.ddProject.Name = "ddProject"
        Me.ddProject.Size = New System.Drawing.Size(720, 26)
        Me.ddProject.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(21, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 16)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Project"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.txtDescr)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 240)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 133)
        Me.Panel1.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(20, 113)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(736, 20)
        Me.Panel7.TabIndex = 35
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(756, 22)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(20, 111)
        Me.Panel6.TabIndex = 34
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(20, 111)
        Me.Panel4.TabIndex = 33
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(20, 111)
        Me.Panel5.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblDescr)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(776, 22)
        Me.Panel8.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.ddProject)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdDone)
        Me.Panel2.Controls.Add(Me.chkCreateSales)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 373)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 168)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtProfileName)
        Me.Panel3.Controls.Add(Me.chkPublic)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.ddContactType)
        Me.Panel3.Controls.Add(Me.txtTaskID)
        Me.Panel3.Controls.Add(Me.txtContactee)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtProfileID)
        Me.Panel3.Controls.Add(Me.txtSalesID)
        Me.Panel3.Controls.Add(Me.lblProfileID)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.lblContactDate)
        Me.Panel3.Controls.Add(Me.txtHours)
        Me.Panel3.Controls.Add(Me.lblContactee)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblTalkedWith)
        Me.Panel3.Controls.Add(Me.txtSubject)
        Me.Panel3.Controls.Add(Me.lblContactType)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.txtReminderDate)
        Me.Panel3.Controls.Add(Me.dteContactDate)
        Me.Panel3.Controls.Add(Me.cmdProfileLookUp)
        Me.Panel3.Controls.Add(Me.ddTalkedWith)
        Me.Panel3.Controls.Add(Me.lblHidetxtReminderDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(776, 240)
        Me.Panel3.TabIndex = 0
        '
        'frmContactsInsert
        '
        Me.ClientSize = New System.Drawing.Size(776, 541)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmContactsInsert"
        Me.Text = "Contacts Insert"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
