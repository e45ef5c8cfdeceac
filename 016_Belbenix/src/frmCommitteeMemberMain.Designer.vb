Partial Class frmCommitteeMemberMain
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOrgProfileID As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents dsRelatedProfiles As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents daProfileRelations As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteMemberSince As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCommitteeID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DsCommitteeMember1 As dsCommitteeMember
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daCommitteeMember As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtedateInactive As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCommitteeMemberID As System.Windows.Forms.TextBox
    Friend WithEvents bsCommitteeMember As System.Windows.Forms.BindingSource
    Friend WithEvents cmdProfileLookUp2 As System.Windows.Forms.Button
    Friend WithEvents txtOrgname As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dteTermExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCustom5 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCustom4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCustom3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCustom2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCustom1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommitteeMemberMain))
    Me.txtProfileID = New System.Windows.Forms.TextBox()
    Me.bsCommitteeMember = New System.Windows.Forms.BindingSource(Me.components)
    Me.DsCommitteeMember1 = New Belbenix.dsCommitteeMember()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtOrgProfileID = New System.Windows.Forms.TextBox()
    Me.txtProfileName = New System.Windows.Forms.TextBox()
    Me.cmdProfileLookUp = New System.Windows.Forms.Button()
    Me.dsRelatedProfiles = New System.Data.DataSet()
    Me.DataTable1 = New System.Data.DataTable()
    Me.DataColumn1 = New System.Data.DataColumn()
    Me.DataColumn2 = New System.Data.DataColumn()
    Me.daProfileRelations = New System.Data.SqlClient.SqlDataAdapter()
    Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
    Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.txtTitle = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.dteMemberSince = New System.Windows.Forms.DateTimePicker()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.chkActive = New System.Windows.Forms.CheckBox()
    Me.txtNotes = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtCommitteeID = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.cmdNone = New System.Windows.Forms.Button()
    Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
    Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
    Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
    Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
    Me.daCommitteeMember = New System.Data.SqlClient.SqlDataAdapter()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.dtedateInactive = New System.Windows.Forms.DateTimePicker()
    Me.cmdNew = New System.Windows.Forms.Button()
    Me.cmdSave = New System.Windows.Forms.Button()
    Me.cmdDelete = New System.Windows.Forms.Button()
    Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
    Me.cmdLast = New System.Windows.Forms.Button()
    Me.cmdNext = New System.Windows.Forms.Button()
    Me.cmdPrevious = New System.Windows.Forms.Button()
    Me.cmdFirst = New System.Windows.Forms.Button()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtCommitteeMemberID = New System.Windows.Forms.TextBox()
    Me.cmdProfileLookUp2 = New System.Windows.Forms.Button()
    Me.txtOrgname = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.dteTermExpires = New System.Windows.Forms.DateTimePicker()
    Me.txtCustom5 = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.txtCustom4 = New System.Windows.Forms.TextBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.txtCustom3 = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.txtCustom2 = New System.Windows.Forms.TextBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.txtCustom1 = New System.Windows.Forms.TextBox()
    Me.Label10 = New System.Windows.Forms.Label()
    CType(Me.bsCommitteeMember, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DsCommitteeMember1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsRelatedProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtProfileID
    '
    Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "ProfileID", True))
    Me.txtProfileID.Location = New System.Drawing.Point(16, 64)
    Me.txtProfileID.Name = "txtProfileID"
    Me.txtProfileID.ReadOnly = True
    Me.txtProfileID.Size = New System.Drawing.Size(112, 22)
    Me.txtProfileID.TabIndex = 0
    Me.txtProfileID.Text = "0"
    '
    'bsCommitteeMember
    '
    Me.bsCommitteeMember.DataMember = "CommitteeMember"
    Me.bsCommitteeMember.DataSource = Me.DsCommitteeMember1
    '
    'DsCommitteeMember1
    '
    Me.DsCommitteeMember1.DataSetName = "dsCommitteeMember"
    Me.DsCommitteeMember1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(16, 93)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(131, 19)
    Me.Label1.TabIndex = 62
    Me.Label1.Text = "Org Profile ID"
    '
    'txtOrgProfileID
    '
    Me.txtOrgProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "OrgProfileID", True))
    Me.txtOrgProfileID.Location = New System.Drawing.Point(16, 112)
    Me.txtOrgProfileID.Name = "txtOrgProfileID"
    Me.txtOrgProfileID.ReadOnly = True
    Me.txtOrgProfileID.Size = New System.Drawing.Size(112, 22)
    Me.txtOrgProfileID.TabIndex = 61
    Me.txtOrgProfileID.Text = "0"
    '
    'txtProfileName
    '
    Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtProfileName.Location = New System.Drawing.Point(176, 64)
    Me.txtProfileName.Name = "txtProfileName"
    Me.txtProfileName.ReadOnly = True
    Me.txtProfileName.Size = New System.Drawing.Size(432, 15)
    Me.txtProfileName.TabIndex = 65
    '
    'cmdProfileLookUp
    '
    Me.cmdProfileLookUp.Location = New System.Drawing.Point(128, 64)
    Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
    Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
    Me.cmdProfileLookUp.TabIndex = 64
    Me.cmdProfileLookUp.Text = "..."
    '
    'dsRelatedProfiles
    '
    Me.dsRelatedProfiles.DataSetName = "NewDataSet"
    Me.dsRelatedProfiles.Locale = New System.Globalization.CultureInfo("en-US")
    Me.dsRelatedProfiles.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
    '
    'DataTable1
    '
    Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
    Me.DataTable1.TableName = "Profile"
    '
    'DataColumn1
    '
    Me.DataColumn1.ColumnName = "ProfileID"
    '
    'DataColumn2
    '
    Me.DataColumn2.ColumnName = "ASF"
    '
    'daProfileRelations
    '
    Me.daProfileRelations.DeleteCommand = Me.SqlDeleteCommand1
    Me.daProfileRelations.InsertCommand = Me.SqlInsertCommand1
    Me.daProfileRelations.SelectCommand = Me.SqlSelectCommand1
    Me.daProfileRelations.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID")})})
    Me.daProfileRelations.UpdateCommand = Me.SqlUpdateCommand1
    '
    'SqlDeleteCommand1
    '
    Me.SqlDeleteCommand1.CommandText = "DELETE FROM Profile WHERE (ProfileId = @Original_ProfileId) AND (ASF = @Original_" &
    "ASF OR @Original_ASF IS NULL AND ASF IS NULL)"
    Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
    Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ASF", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ASF", System.Data.DataRowVersion.Original, Nothing)})
    '
    'SqlConnection1
    '
    Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
    '
    'SqlInsertCommand1
    '
    Me.SqlInsertCommand1.CommandText = "INSERT INTO Profile(ASF) VALUES (@ASF); SELECT ASF, ProfileId FROM Profile WHERE " &
    "(ProfileId = @@IDENTITY)"
    Me.SqlInsertCommand1.Connection = Me.SqlConnection1
    Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF")})
    '
    'SqlSelectCommand1
    '
    Me.SqlSelectCommand1.CommandText = "SELECT ASF, ProfileId FROM Profile"
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    '
    'SqlUpdateCommand1
    '
    Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
    Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
    Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF"), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ASF", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ASF", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId")})
    '
    'SqlCommand1
    '
    Me.SqlCommand1.Connection = Me.SqlConnection1
    '
    'txtTitle
    '
    Me.txtTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Title", True))
    Me.txtTitle.Location = New System.Drawing.Point(16, 160)
    Me.txtTitle.MaxLength = 150
    Me.txtTitle.Name = "txtTitle"
    Me.txtTitle.Size = New System.Drawing.Size(736, 22)
    Me.txtTitle.TabIndex = 67
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(16, 144)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(154, 13)
    Me.Label2.TabIndex = 68
    Me.Label2.Text = "Committee Title"
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(16, 48)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(232, 16)
    Me.Label3.TabIndex = 69
    Me.Label3.Text = "Profile ID"
    '
    'dteMemberSince
    '
    Me.dteMemberSince.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCommitteeMember, "MemberSince", True))
    Me.dteMemberSince.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dteMemberSince.Location = New System.Drawing.Point(16, 208)
    Me.dteMemberSince.Name = "dteMemberSince"
    Me.dteMemberSince.Size = New System.Drawing.Size(144, 22)
    Me.dteMemberSince.TabIndex = 70
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(16, 192)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(192, 16)
    Me.Label4.TabIndex = 71
    Me.Label4.Text = "Member Since"
    '
    'chkActive
    '
    Me.chkActive.Checked = True
    Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkActive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCommitteeMember, "Active", True))
    Me.chkActive.Location = New System.Drawing.Point(16, 258)
    Me.chkActive.Name = "chkActive"
    Me.chkActive.Size = New System.Drawing.Size(189, 24)
    Me.chkActive.TabIndex = 72
    Me.chkActive.Text = "Active Committee Member"
    '
    'txtNotes
    '
    Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Notes", True))
    Me.txtNotes.Location = New System.Drawing.Point(16, 353)
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtNotes.Size = New System.Drawing.Size(736, 185)
    Me.txtNotes.TabIndex = 73
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(13, 334)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(192, 16)
    Me.Label5.TabIndex = 74
    Me.Label5.Text = "Notes (Internal)"
    '
    'txtCommitteeID
    '
    Me.txtCommitteeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "CommitteeID", True))
    Me.txtCommitteeID.Location = New System.Drawing.Point(602, 112)
    Me.txtCommitteeID.Name = "txtCommitteeID"
    Me.txtCommitteeID.ReadOnly = True
    Me.txtCommitteeID.Size = New System.Drawing.Size(150, 22)
    Me.txtCommitteeID.TabIndex = 79
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(599, 96)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(112, 16)
    Me.Label7.TabIndex = 80
    Me.Label7.Text = "Committee ID"
    '
    'cmdNone
    '
    Me.cmdNone.Location = New System.Drawing.Point(160, 112)
    Me.cmdNone.Name = "cmdNone"
    Me.cmdNone.Size = New System.Drawing.Size(48, 23)
    Me.cmdNone.TabIndex = 81
    Me.cmdNone.Text = "None"
    '
    'SqlSelectCommand2
    '
    Me.SqlSelectCommand2.CommandText = "Select * From Committeemember"
    Me.SqlSelectCommand2.Connection = Me.SqlConnection1
    '
    'SqlInsertCommand2
    '
    Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
    Me.SqlInsertCommand2.Connection = Me.SqlConnection1
    Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 0, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@OrgProfileID", System.Data.SqlDbType.Int, 0, "OrgProfileID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 0, "Title"), New System.Data.SqlClient.SqlParameter("@MemberSince", System.Data.SqlDbType.DateTime, 0, "MemberSince"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 0, "Active"), New System.Data.SqlClient.SqlParameter("@DateInactive", System.Data.SqlDbType.DateTime, 0, "DateInactive"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NText, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@TermExpires", System.Data.SqlDbType.DateTime, 0, "TermExpires"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 0, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 0, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 0, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 0, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 0, "Custom5")})
    '
    'SqlUpdateCommand2
    '
    Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
    Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
    Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 0, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@OrgProfileID", System.Data.SqlDbType.Int, 0, "OrgProfileID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 0, "Title"), New System.Data.SqlClient.SqlParameter("@MemberSince", System.Data.SqlDbType.DateTime, 0, "MemberSince"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 0, "Active"), New System.Data.SqlClient.SqlParameter("@DateInactive", System.Data.SqlDbType.DateTime, 0, "DateInactive"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NText, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@TermExpires", System.Data.SqlDbType.DateTime, 0, "TermExpires"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 0, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 0, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 0, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 0, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 0, "Custom5"), New System.Data.SqlClient.SqlParameter("@Original_CommitteeMemberID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeMemberID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_CommitteeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_OrgProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "OrgProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_OrgProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrgProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Title", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_MemberSince", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "MemberSince", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_MemberSince", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MemberSince", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Active", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateInactive", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateInactive", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateInactive", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateInactive", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_TermExpires", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TermExpires", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_TermExpires", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TermExpires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom5", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom5", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CommitteeMemberID", System.Data.SqlDbType.Int, 4, "CommitteeMemberID")})
    '
    'SqlDeleteCommand2
    '
    Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
    Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
    Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CommitteeMemberID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeMemberID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_CommitteeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_OrgProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "OrgProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_OrgProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrgProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Title", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_MemberSince", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "MemberSince", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_MemberSince", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MemberSince", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Active", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateInactive", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateInactive", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateInactive", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateInactive", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_TermExpires", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TermExpires", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_TermExpires", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TermExpires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Custom5", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Custom5", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, Nothing)})
    '
    'daCommitteeMember
    '
    Me.daCommitteeMember.DeleteCommand = Me.SqlDeleteCommand2
    Me.daCommitteeMember.InsertCommand = Me.SqlInsertCommand2
    Me.daCommitteeMember.SelectCommand = Me.SqlSelectCommand2
    Me.daCommitteeMember.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMember", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommitteeMemberID", "CommitteeMemberID"), New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("TermExpires", "TermExpires"), New System.Data.Common.DataColumnMapping("Custom1", "Custom1"), New System.Data.Common.DataColumnMapping("Custom2", "Custom2"), New System.Data.Common.DataColumnMapping("Custom3", "Custom3"), New System.Data.Common.DataColumnMapping("Custom4", "Custom4"), New System.Data.Common.DataColumnMapping("Custom5", "Custom5")})})
    Me.daCommitteeMember.UpdateCommand = Me.SqlUpdateCommand2
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(211, 242)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(192, 16)
    Me.Label8.TabIndex = 83
    Me.Label8.Text = "Date Inactive"
    '
    'dtedateInactive
    '
    Me.dtedateInactive.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCommitteeMember, "DateInactive", True))
    Me.dtedateInactive.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtedateInactive.Location = New System.Drawing.Point(211, 258)
    Me.dtedateInactive.Name = "dtedateInactive"
    Me.dtedateInactive.Size = New System.Drawing.Size(144, 22)
    Me.dtedateInactive.TabIndex = 82
    '
    'cmdNew
    '
    Me.cmdNew.Location = New System.Drawing.Point(0, 3)
    Me.cmdNew.Name = "cmdNew"
    Me.cmdNew.Size = New System.Drawing.Size(60, 25)
    Me.cmdNew.TabIndex = 89
    Me.cmdNew.Text = "New"
    '
    'cmdSave
    '
    Me.cmdSave.Location = New System.Drawing.Point(59, 3)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(60, 25)
    Me.cmdSave.TabIndex = 92
    Me.cmdSave.Text = "Save"
    '
    'cmdDelete
    '
    Me.cmdDelete.Location = New System.Drawing.Point(118, 3)
    Me.cmdDelete.Name = "cmdDelete"
    Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
    Me.cmdDelete.TabIndex = 90
    Me.cmdDelete.Text = "Delete"
    '
    'ddProfileNavigator
    '
    Me.ddProfileNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
    Me.ddProfileNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ddProfileNavigator.BackColor = System.Drawing.SystemColors.Window
    Me.ddProfileNavigator.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsCommitteeMember1, "CommitteeMember.CommitteeMemberID", True))
    Me.ddProfileNavigator.DataSource = Me.bsCommitteeMember
    Me.ddProfileNavigator.DisplayMember = "ProfileName"
    Me.ddProfileNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddProfileNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.ddProfileNavigator.Location = New System.Drawing.Point(184, 3)
    Me.ddProfileNavigator.MaxDropDownItems = 25
    Me.ddProfileNavigator.Name = "ddProfileNavigator"
    Me.ddProfileNavigator.Size = New System.Drawing.Size(422, 24)
    Me.ddProfileNavigator.TabIndex = 88
    Me.ddProfileNavigator.ValueMember = "CommitteeMemberID"
    '
    'cmdLast
    '
    Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdLast.Location = New System.Drawing.Point(728, 3)
    Me.cmdLast.Name = "cmdLast"
    Me.cmdLast.Size = New System.Drawing.Size(40, 25)
    Me.cmdLast.TabIndex = 87
    Me.cmdLast.Text = ">>"
    '
    'cmdNext
    '
    Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdNext.Location = New System.Drawing.Point(688, 3)
    Me.cmdNext.Name = "cmdNext"
    Me.cmdNext.Size = New System.Drawing.Size(40, 25)
    Me.cmdNext.TabIndex = 86
    Me.cmdNext.Text = ">"
    '
    'cmdPrevious
    '
    Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPrevious.Location = New System.Drawing.Point(648, 3)
    Me.cmdPrevious.Name = "cmdPrevious"
    Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
    Me.cmdPrevious.TabIndex = 85
    Me.cmdPrevious.Text = "<"
    '
    'cmdFirst
    '
    Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFirst.Location = New System.Drawing.Point(608, 3)
    Me.cmdFirst.Name = "cmdFirst"
    Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
    Me.cmdFirst.TabIndex = 84
    Me.cmdFirst.Text = "<<"
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(599, 48)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(153, 16)
    Me.Label6.TabIndex = 94
    Me.Label6.Text = "Committee Member ID"
    '
    'txtCommitteeMemberID
    '
    Me.txtCommitteeMemberID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "CommitteeMemberID", True))
    Me.txtCommitteeMemberID.Location = New System.Drawing.Point(602, 64)
    Me.txtCommitteeMemberID.Name = "txtCommitteeMemberID"
    Me.txtCommitteeMemberID.ReadOnly = True
    Me.txtCommitteeMemberID.Size = New System.Drawing.Size(150, 22)
    Me.txtCommitteeMemberID.TabIndex = 93
    '
    'cmdProfileLookUp2
    '
    Me.cmdProfileLookUp2.Location = New System.Drawing.Point(128, 112)
    Me.cmdProfileLookUp2.Name = "cmdProfileLookUp2"
    Me.cmdProfileLookUp2.Size = New System.Drawing.Size(32, 23)
    Me.cmdProfileLookUp2.TabIndex = 95
    Me.cmdProfileLookUp2.Text = "..."
    '
    'txtOrgname
    '
    Me.txtOrgname.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtOrgname.Location = New System.Drawing.Point(214, 115)
    Me.txtOrgname.Name = "txtOrgname"
    Me.txtOrgname.ReadOnly = True
    Me.txtOrgname.Size = New System.Drawing.Size(274, 15)
    Me.txtOrgname.TabIndex = 96
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(208, 192)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(192, 16)
    Me.Label9.TabIndex = 98
    Me.Label9.Text = "Term Expires"
    '
    'dteTermExpires
    '
    Me.dteTermExpires.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCommitteeMember, "TermExpires", True))
    Me.dteTermExpires.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dteTermExpires.Location = New System.Drawing.Point(211, 208)
    Me.dteTermExpires.Name = "dteTermExpires"
    Me.dteTermExpires.Size = New System.Drawing.Size(144, 22)
    Me.dteTermExpires.TabIndex = 97
    '
    'txtCustom5
    '
    Me.txtCustom5.AcceptsReturn = True
    Me.txtCustom5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Custom5", True))
    Me.txtCustom5.Location = New System.Drawing.Point(589, 308)
    Me.txtCustom5.Name = "txtCustom5"
    Me.txtCustom5.Size = New System.Drawing.Size(144, 22)
    Me.txtCustom5.TabIndex = 122
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(589, 290)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(67, 14)
    Me.Label14.TabIndex = 121
    Me.Label14.Text = "Custom 5"
    '
    'txtCustom4
    '
    Me.txtCustom4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Custom4", True))
    Me.txtCustom4.Location = New System.Drawing.Point(448, 308)
    Me.txtCustom4.Name = "txtCustom4"
    Me.txtCustom4.Size = New System.Drawing.Size(138, 22)
    Me.txtCustom4.TabIndex = 120
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(445, 290)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(67, 14)
    Me.Label13.TabIndex = 119
    Me.Label13.Text = "Custom 4"
    '
    'txtCustom3
    '
    Me.txtCustom3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Custom3", True))
    Me.txtCustom3.Location = New System.Drawing.Point(304, 308)
    Me.txtCustom3.Name = "txtCustom3"
    Me.txtCustom3.Size = New System.Drawing.Size(138, 22)
    Me.txtCustom3.TabIndex = 118
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(301, 290)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(67, 14)
    Me.Label12.TabIndex = 117
    Me.Label12.Text = "Custom 3"
    '
    'txtCustom2
    '
    Me.txtCustom2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Custom2", True))
    Me.txtCustom2.Location = New System.Drawing.Point(160, 308)
    Me.txtCustom2.Name = "txtCustom2"
    Me.txtCustom2.Size = New System.Drawing.Size(138, 22)
    Me.txtCustom2.TabIndex = 116
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(157, 290)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(67, 14)
    Me.Label11.TabIndex = 115
    Me.Label11.Text = "Custom 2"
    '
    'txtCustom1
    '
    Me.txtCustom1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsCommitteeMember, "Custom1", True))
    Me.txtCustom1.Location = New System.Drawing.Point(16, 308)
    Me.txtCustom1.Name = "txtCustom1"
    Me.txtCustom1.Size = New System.Drawing.Size(138, 22)
    Me.txtCustom1.TabIndex = 114
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(13, 290)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(67, 14)
    Me.Label10.TabIndex = 113
    Me.Label10.Text = "Custom 1"
    '
    'frmCommitteeMemberMain
    '
    Me.ClientSize = New System.Drawing.Size(772, 550)
    Me.Controls.Add(Me.txtCustom5)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.txtCustom4)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.txtCustom3)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.txtCustom2)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.txtCustom1)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.dteTermExpires)
    Me.Controls.Add(Me.txtOrgname)
    Me.Controls.Add(Me.cmdProfileLookUp2)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.txtCommitteeMemberID)
    Me.Controls.Add(Me.cmdNew)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.cmdDelete)
    Me.Controls.Add(Me.ddProfileNavigator)
    Me.Controls.Add(Me.cmdLast)
    Me.Controls.Add(Me.cmdNext)
    Me.Controls.Add(Me.cmdPrevious)
    Me.Controls.Add(Me.cmdFirst)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.dtedateInactive)
    Me.Controls.Add(Me.cmdNone)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.txtCommitteeID)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.txtNotes)
    Me.Controls.Add(Me.chkActive)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.dteMemberSince)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtTitle)
    Me.Controls.Add(Me.txtProfileName)
    Me.Controls.Add(Me.cmdProfileLookUp)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtOrgProfileID)
    Me.Controls.Add(Me.txtProfileID)
    Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Name = "frmCommitteeMemberMain"
    Me.Text = "Edit Committee Member"
    CType(Me.bsCommitteeMember, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DsCommitteeMember1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dsRelatedProfiles, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
