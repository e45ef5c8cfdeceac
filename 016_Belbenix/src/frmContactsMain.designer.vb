Imports BelreNo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactsMain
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

    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents txtContactID As System.Windows.Forms.TextBox
    Friend WithEvents ddContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactee As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblContactee As System.Windows.Forms.Label
    Friend WithEvents lblTalkedWith As System.Windows.Forms.Label
    Friend WithEvents lblReminderDate As System.Windows.Forms.Label
    Friend WithEvents lblContactDate As System.Windows.Forms.Label
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Public WithEvents txtSQLText As System.Windows.Forms.TextBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents txtReminderDate As System.Windows.Forms.TextBox
    Friend WithEvents dteReminderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkReminderDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblHidetxtReminderDate As System.Windows.Forms.Label
    Friend WithEvents ddTalkedWith As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents daContacts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsContacts1 As dsContacts
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMessageID As System.Windows.Forms.TextBox
    Friend WithEvents txtMessageText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSalesID As System.Windows.Forms.TextBox
    Friend WithEvents lnkProfileID As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents chkPublic As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents dteContactDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactsMain))
        Me.txtContactID = New System.Windows.Forms.TextBox()
        Me.DsContacts1 = New dsContacts()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.ddContactType = New System.Windows.Forms.ComboBox()
        Me.txtContactee = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.dteReminderDate = New System.Windows.Forms.DateTimePicker()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.lblContactee = New System.Windows.Forms.Label()
        Me.lblTalkedWith = New System.Windows.Forms.Label()
        Me.lblContactType = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.txtReminderDate = New System.Windows.Forms.TextBox()
        Me.chkReminderDate = New System.Windows.Forms.CheckBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lblHidetxtReminderDate = New System.Windows.Forms.Label()
        Me.ddTalkedWith = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.daContacts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMessageID = New System.Windows.Forms.TextBox()
        Me.txtMessageText = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSalesID = New System.Windows.Forms.TextBox()
        Me.lnkProfileID = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTaskID = New System.Windows.Forms.TextBox()
        Me.chkPublic = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.dteContactDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.DsContacts1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtContactID
        '
        Me.txtContactID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactID.BackColor = System.Drawing.SystemColors.Control
        Me.txtContactID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtContactID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.ContactId", True))
        Me.txtContactID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactID.Location = New System.Drawing.Point(688, 32)
        Me.txtContactID.Name = "txtContactID"
        Me.txtContactID.ReadOnly = True
        Me.txtContactID.Size = New System.Drawing.Size(80, 15)
        Me.txtContactID.TabIndex = 22
        Me.txtContactID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DsContacts1
        '
        Me.DsContacts1.DataSetName = "dsContacts"
        Me.DsContacts1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsContacts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(736, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 20
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(696, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 19
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(656, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 18
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(616, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 17
        Me.cmdFirst.Text = "<<"
        '
        'ddContactType
        '
        Me.ddContactType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.ContactType", True))
        Me.ddContactType.FormattingEnabled = True
        Me.ddContactType.Location = New System.Drawing.Point(8, 136)
        Me.ddContactType.Name = "ddContactType"
        Me.ddContactType.Size = New System.Drawing.Size(184, 22)
        Me.ddContactType.TabIndex = 1
        '
        'txtContactee
        '
        Me.txtContactee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.Contactee", True))
        Me.txtContactee.Location = New System.Drawing.Point(496, 136)
        Me.txtContactee.Name = "txtContactee"
        Me.txtContactee.Size = New System.Drawing.Size(268, 22)
        Me.txtContactee.TabIndex = 3
        '
        'txtProfileID
        '
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.ProfileId", True))
        Me.txtProfileID.Location = New System.Drawing.Point(8, 72)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(88, 22)
        Me.txtProfileID.TabIndex = 25
        '
        'dteReminderDate
        '
        Me.dteReminderDate.Checked = False
        Me.dteReminderDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteReminderDate.Location = New System.Drawing.Point(256, 184)
        Me.dteReminderDate.Name = "dteReminderDate"
        Me.dteReminderDate.Size = New System.Drawing.Size(200, 22)
        Me.dteReminderDate.TabIndex = 5
        Me.dteReminderDate.Visible = False
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(8, 280)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(760, 156)
        Me.txtDescr.TabIndex = 29
        '
        'lblDescr
        '
        Me.lblDescr.Location = New System.Drawing.Point(8, 264)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(152, 16)
        Me.lblDescr.TabIndex = 32
        Me.lblDescr.Text = "Description"
        '
        'lblReminderDate
        '
        Me.lblReminderDate.Location = New System.Drawing.Point(224, 168)
        Me.lblReminderDate.Name = "lblReminderDate"
        Me.lblReminderDate.Size = New System.Drawing.Size(152, 16)
        Me.lblReminderDate.TabIndex = 33
        Me.lblReminderDate.Text = "Reminder Date"
        Me.lblReminderDate.Visible = False
        '
        'lblContactDate
        '
        Me.lblContactDate.Location = New System.Drawing.Point(8, 168)
        Me.lblContactDate.Name = "lblContactDate"
        Me.lblContactDate.Size = New System.Drawing.Size(152, 16)
        Me.lblContactDate.TabIndex = 34
        Me.lblContactDate.Text = "Contact Date"
        '
        'lblContactee
        '
        Me.lblContactee.Location = New System.Drawing.Point(496, 120)
        Me.lblContactee.Name = "lblContactee"
        Me.lblContactee.Size = New System.Drawing.Size(152, 16)
        Me.lblContactee.TabIndex = 35
        Me.lblContactee.Text = "Contactee"
        '
        'lblTalkedWith
        '
        Me.lblTalkedWith.Location = New System.Drawing.Point(224, 120)
        Me.lblTalkedWith.Name = "lblTalkedWith"
        Me.lblTalkedWith.Size = New System.Drawing.Size(152, 16)
        Me.lblTalkedWith.TabIndex = 36
        Me.lblTalkedWith.Text = "Communicated With"
        '
        'lblContactType
        '
        Me.lblContactType.Location = New System.Drawing.Point(8, 120)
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
        'txtSQLText
        '
        Me.txtSQLText.Location = New System.Drawing.Point(568, 24)
        Me.txtSQLText.Name = "txtSQLText"
        Me.txtSQLText.Size = New System.Drawing.Size(8, 22)
        Me.txtSQLText.TabIndex = 38
        Me.txtSQLText.Visible = False
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 39
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(59, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 43
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(177, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 40
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(118, 0)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(60, 25)
        Me.cmdLookup.TabIndex = 41
        Me.cmdLookup.Text = "Search"
        '
        'txtReminderDate
        '
        Me.txtReminderDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.ReminderDate", True))
        Me.txtReminderDate.Location = New System.Drawing.Point(496, 208)
        Me.txtReminderDate.Name = "txtReminderDate"
        Me.txtReminderDate.Size = New System.Drawing.Size(48, 22)
        Me.txtReminderDate.TabIndex = 44
        Me.txtReminderDate.Visible = False
        '
        'chkReminderDate
        '
        Me.chkReminderDate.Location = New System.Drawing.Point(232, 184)
        Me.chkReminderDate.Name = "chkReminderDate"
        Me.chkReminderDate.Size = New System.Drawing.Size(24, 24)
        Me.chkReminderDate.TabIndex = 45
        Me.chkReminderDate.Visible = False
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(96, 72)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 0
        Me.cmdProfileLookUp.Text = "..."
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.Location = New System.Drawing.Point(144, 72)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(344, 15)
        Me.txtProfileName.TabIndex = 60
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'lblHidetxtReminderDate
        '
        Me.lblHidetxtReminderDate.Location = New System.Drawing.Point(488, 208)
        Me.lblHidetxtReminderDate.Name = "lblHidetxtReminderDate"
        Me.lblHidetxtReminderDate.Size = New System.Drawing.Size(80, 23)
        Me.lblHidetxtReminderDate.TabIndex = 61
        '
        'ddTalkedWith
        '
        Me.ddTalkedWith.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.TalkedWith", True))
        Me.ddTalkedWith.FormattingEnabled = True
        Me.ddTalkedWith.Location = New System.Drawing.Point(224, 136)
        Me.ddTalkedWith.Name = "ddTalkedWith"
        Me.ddTalkedWith.Size = New System.Drawing.Size(232, 22)
        Me.ddTalkedWith.TabIndex = 2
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
        Me.txtHomePhone.Size = New System.Drawing.Size(152, 15)
        Me.txtHomePhone.TabIndex = 71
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
        Me.txtWorkPhone.Size = New System.Drawing.Size(152, 15)
        Me.txtWorkPhone.TabIndex = 70
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtHomePhone)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtWorkPhone)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(496, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 56)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phone Info"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 16)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.Subject", True))
        Me.txtSubject.Location = New System.Drawing.Point(8, 232)
        Me.txtSubject.MaxLength = 254
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(658, 22)
        Me.txtSubject.TabIndex = 7
        '
        'daContacts
        '
        Me.daContacts.DeleteCommand = Me.SqlDeleteCommand1
        Me.daContacts.InsertCommand = Me.SqlInsertCommand1
        Me.daContacts.SelectCommand = Me.SqlSelectCommand1
        Me.daContacts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contact", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("ContactId", "ContactId"),
            New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"),
            New System.Data.Common.DataColumnMapping("ContactDate", "ContactDate"),
            New System.Data.Common.DataColumnMapping("ContactType", "ContactType"),
            New System.Data.Common.DataColumnMapping("Descr", "Descr"),
            New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"),
            New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"),
            New System.Data.Common.DataColumnMapping("ReminderDate", "ReminderDate"),
            New System.Data.Common.DataColumnMapping("TalkedWith", "TalkedWith"),
            New System.Data.Common.DataColumnMapping("Contactee", "Contactee"),
            New System.Data.Common.DataColumnMapping("ContacteeUserNum", "ContacteeUserNum"),
            New System.Data.Common.DataColumnMapping("Subject", "Subject"),
            New System.Data.Common.DataColumnMapping("Hours", "Hours"),
            New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"),
            New System.Data.Common.DataColumnMapping("MessageID", "MessageID"),
            New System.Data.Common.DataColumnMapping("SalesID", "SalesID"),
            New System.Data.Common.DataColumnMapping("TaskID", "TaskID"),
            New System.Data.Common.DataColumnMapping("TalkedWithEmail", "TalkedWithEmail"),
            New System.Data.Common.DataColumnMapping("ContacteeEmail", "ContacteeEmail"),
            New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"),
            New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID")})})
        Me.daContacts.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@Original_ContactId", System.Data.SqlDbType.[Decimal], 0, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContactDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContactDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContactType", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContactType", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ReminderDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ReminderDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TalkedWith", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TalkedWith", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Contactee", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Contactee", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContacteeUserNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContacteeUserNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Subject", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Subject", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Hours", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Hours", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Hours", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Hours", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_MessageID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "MessageID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_MessageID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MessageID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_SalesID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "SalesID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_SalesID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TaskID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TaskID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TalkedWithEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TalkedWithEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TalkedWithEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWithEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContacteeEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContacteeEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContacteeEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_IsPublic", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ProjectID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ProjectID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 0, "ProfileId"),
            New System.Data.SqlClient.SqlParameter("@ContactDate", System.Data.SqlDbType.DateTime, 0, "ContactDate"),
            New System.Data.SqlClient.SqlParameter("@ContactType", System.Data.SqlDbType.NVarChar, 0, "ContactType"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"),
            New System.Data.SqlClient.SqlParameter("@ReminderDate", System.Data.SqlDbType.DateTime, 0, "ReminderDate"),
            New System.Data.SqlClient.SqlParameter("@TalkedWith", System.Data.SqlDbType.NVarChar, 0, "TalkedWith"),
            New System.Data.SqlClient.SqlParameter("@Contactee", System.Data.SqlDbType.NVarChar, 0, "Contactee"),
            New System.Data.SqlClient.SqlParameter("@ContacteeUserNum", System.Data.SqlDbType.Int, 0, "ContacteeUserNum"),
            New System.Data.SqlClient.SqlParameter("@Subject", System.Data.SqlDbType.NVarChar, 0, "Subject"),
            New System.Data.SqlClient.SqlParameter("@Hours", System.Data.SqlDbType.Float, 0, "Hours"),
            New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"),
            New System.Data.SqlClient.SqlParameter("@MessageID", System.Data.SqlDbType.Int, 0, "MessageID"),
            New System.Data.SqlClient.SqlParameter("@SalesID", System.Data.SqlDbType.Int, 0, "SalesID"),
            New System.Data.SqlClient.SqlParameter("@TaskID", System.Data.SqlDbType.Int, 0, "TaskID"),
            New System.Data.SqlClient.SqlParameter("@TalkedWithEmail", System.Data.SqlDbType.NVarChar, 0, "TalkedWithEmail"),
            New System.Data.SqlClient.SqlParameter("@ContacteeEmail", System.Data.SqlDbType.NVarChar, 0, "ContacteeEmail"),
            New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 0, "IsPublic"),
            New System.Data.SqlClient.SqlParameter("@ProjectID", System.Data.SqlDbType.Int, 0, "ProjectID")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT *  FROM Contact"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {
            New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 0, "ProfileId"),
            New System.Data.SqlClient.SqlParameter("@ContactDate", System.Data.SqlDbType.DateTime, 0, "ContactDate"),
            New System.Data.SqlClient.SqlParameter("@ContactType", System.Data.SqlDbType.NVarChar, 0, "ContactType"),
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NText, 0, "Descr"),
            New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"),
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"),
            New System.Data.SqlClient.SqlParameter("@ReminderDate", System.Data.SqlDbType.DateTime, 0, "ReminderDate"),
            New System.Data.SqlClient.SqlParameter("@TalkedWith", System.Data.SqlDbType.NVarChar, 0, "TalkedWith"),
            New System.Data.SqlClient.SqlParameter("@Contactee", System.Data.SqlDbType.NVarChar, 0, "Contactee"),
            New System.Data.SqlClient.SqlParameter("@ContacteeUserNum", System.Data.SqlDbType.Int, 0, "ContacteeUserNum"),
            New System.Data.SqlClient.SqlParameter("@Subject", System.Data.SqlDbType.NVarChar, 0, "Subject"),
            New System.Data.SqlClient.SqlParameter("@Hours", System.Data.SqlDbType.Float, 0, "Hours"),
            New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"),
            New System.Data.SqlClient.SqlParameter("@MessageID", System.Data.SqlDbType.Int, 0, "MessageID"),
            New System.Data.SqlClient.SqlParameter("@SalesID", System.Data.SqlDbType.Int, 0, "SalesID"),
            New System.Data.SqlClient.SqlParameter("@TaskID", System.Data.SqlDbType.Int, 0, "TaskID"),
            New System.Data.SqlClient.SqlParameter("@TalkedWithEmail", System.Data.SqlDbType.NVarChar, 0, "TalkedWithEmail"),
            New System.Data.SqlClient.SqlParameter("@ContacteeEmail", System.Data.SqlDbType.NVarChar, 0, "ContacteeEmail"),
            New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 0, "IsPublic"),
            New System.Data.SqlClient.SqlParameter("@ProjectID", System.Data.SqlDbType.Int, 0, "ProjectID"),
            New System.Data.SqlClient.SqlParameter("@Original_ContactId", System.Data.SqlDbType.[Decimal], 0, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContactDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContactDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContactType", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContactType", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ReminderDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ReminderDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TalkedWith", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TalkedWith", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Contactee", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Contactee", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContacteeUserNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContacteeUserNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Subject", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Subject", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_Hours", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Hours", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_Hours", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Hours", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_MessageID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "MessageID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_MessageID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MessageID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_SalesID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "SalesID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_SalesID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TaskID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TaskID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_TalkedWithEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TalkedWithEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_TalkedWithEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWithEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ContacteeEmail", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ContacteeEmail", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ContacteeEmail", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeEmail", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_IsPublic", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@IsNull_ProjectID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""),
            New System.Data.SqlClient.SqlParameter("@Original_ProjectID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing),
            New System.Data.SqlClient.SqlParameter("@ContactId", System.Data.SqlDbType.[Decimal], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Current, Nothing)})
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(496, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Hours"
        '
        'txtHours
        '
        Me.txtHours.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.Hours", True))
        Me.txtHours.Location = New System.Drawing.Point(496, 183)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(72, 22)
        Me.txtHours.TabIndex = 6
        Me.txtHours.Text = "0"
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(584, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Contact ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ddProfileNavigator
        '
        Me.ddProfileNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddProfileNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProfileNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddProfileNavigator.DataSource = Me.DsContacts1
        Me.ddProfileNavigator.DisplayMember = "Contact.Subject"
        Me.ddProfileNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddProfileNavigator.FormattingEnabled = True
        Me.ddProfileNavigator.Location = New System.Drawing.Point(240, 0)
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        Me.ddProfileNavigator.Size = New System.Drawing.Size(375, 24)
        Me.ddProfileNavigator.TabIndex = 63
        Me.ddProfileNavigator.ValueMember = "Contact.ContactId"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(584, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Message ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMessageID
        '
        Me.txtMessageID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessageID.BackColor = System.Drawing.SystemColors.Control
        Me.txtMessageID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessageID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.MessageID", True))
        Me.txtMessageID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessageID.Location = New System.Drawing.Point(688, 264)
        Me.txtMessageID.Name = "txtMessageID"
        Me.txtMessageID.ReadOnly = True
        Me.txtMessageID.Size = New System.Drawing.Size(80, 15)
        Me.txtMessageID.TabIndex = 83
        Me.txtMessageID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMessageText
        '
        Me.txtMessageText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessageText.Location = New System.Drawing.Point(8, 280)
        Me.txtMessageText.Multiline = True
        Me.txtMessageText.Name = "txtMessageText"
        Me.txtMessageText.ReadOnly = True
        Me.txtMessageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessageText.Size = New System.Drawing.Size(760, 170)
        Me.txtMessageText.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(581, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 15)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "SalesID"
        '
        'txtSalesID
        '
        Me.txtSalesID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.SalesID", True))
        Me.txtSalesID.Location = New System.Drawing.Point(584, 183)
        Me.txtSalesID.Name = "txtSalesID"
        Me.txtSalesID.ReadOnly = True
        Me.txtSalesID.Size = New System.Drawing.Size(82, 22)
        Me.txtSalesID.TabIndex = 86
        Me.txtSalesID.Text = "0"
        Me.txtSalesID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkProfileID
        '
        Me.lnkProfileID.AutoSize = True
        Me.lnkProfileID.Location = New System.Drawing.Point(8, 55)
        Me.lnkProfileID.Name = "lnkProfileID"
        Me.lnkProfileID.Size = New System.Drawing.Size(64, 14)
        Me.lnkProfileID.TabIndex = 88
        Me.lnkProfileID.TabStop = True
        Me.lnkProfileID.Text = "Profile ID"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(677, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 15)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Task ID"
        '
        'txtTaskID
        '
        Me.txtTaskID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsContacts1, "Contact.TaskID", True))
        Me.txtTaskID.Location = New System.Drawing.Point(680, 184)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.ReadOnly = True
        Me.txtTaskID.Size = New System.Drawing.Size(84, 22)
        Me.txtTaskID.TabIndex = 89
        Me.txtTaskID.Text = "0"
        Me.txtTaskID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPublic
        '
        Me.chkPublic.AutoSize = True
        Me.chkPublic.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsContacts1, "Contact.IsPublic", True))
        Me.chkPublic.Location = New System.Drawing.Point(680, 234)
        Me.chkPublic.Name = "chkPublic"
        Me.chkPublic.Size = New System.Drawing.Size(62, 18)
        Me.chkPublic.TabIndex = 8
        Me.chkPublic.Text = "Public"
        Me.chkPublic.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(8, 453)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 16)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Project"
        '
        'ddProject
        '
        Me.ddProject.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ddProject.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsContacts1, "Contact.ProjectID", True))
        Me.ddProject.FormattingEnabled = True
        Me.ddProject.Location = New System.Drawing.Point(8, 472)
        Me.ddProject.Name = "ddProject"
        Me.ddProject.Size = New System.Drawing.Size(760, 22)
        Me.ddProject.TabIndex = 91
        '
        'dteContactDate
        '
        Me.dteContactDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsContacts1, "Contact.ContactDate", True))
        Me.dteContactDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteContactDate.Location = New System.Drawing.Point(8, 183)
        Me.dteContactDate.Name = "dteContactDate"
        Me.dteContactDate.Size = New System.Drawing.Size(184, 22)
        Me.dteContactDate.TabIndex = 93
        '
        'frmContactsMain
        '
        Me.ClientSize = New System.Drawing.Size(776, 506)
        Me.Controls.Add(Me.dteContactDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ddProject)
        Me.Controls.Add(Me.chkPublic)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTaskID)
        Me.Controls.Add(Me.lnkProfileID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSalesID)
        Me.Controls.Add(Me.txtMessageText)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtMessageID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.txtReminderDate)
        Me.Controls.Add(Me.txtSQLText)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.dteReminderDate)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.txtContactee)
        Me.Controls.Add(Me.txtContactID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ddProfileNavigator)
        Me.Controls.Add(Me.ddTalkedWith)
        Me.Controls.Add(Me.lblHidetxtReminderDate)
        Me.Controls.Add(Me.cmdProfileLookUp)
        Me.Controls.Add(Me.chkReminderDate)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.lblContactType)
        Me.Controls.Add(Me.lblTalkedWith)
        Me.Controls.Add(Me.lblContactee)
        Me.Controls.Add(Me.lblContactDate)
        Me.Controls.Add(Me.lblReminderDate)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.ddContactType)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmContactsMain"
        Me.Text = "Contacts Main"
        CType(Me.DsContacts1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
