Partial Class frmProfileRelationsInsert
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Public WithEvents ddRelationType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRelProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents chkMainContact As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim WC_ApplicationManager1 As BelreNo.WC_ApplicationManager = New BelreNo.WC_ApplicationManager()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfileRelationsInsert))
        Dim WC_SecurityManager1 As BelreNo.WC_SecurityManager = New BelreNo.WC_SecurityManager()
        Me.txtRelProfileID = New System.Windows.Forms.TextBox()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.ddRelationType = New System.Windows.Forms.ComboBox()
        Me.DsRelationTypes1 = New Belbenix.dsRelationTypes()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkMainContact = New System.Windows.Forms.CheckBox()
        Me.txtRelASF = New System.Windows.Forms.TextBox()
        Me.txtASF = New System.Windows.Forms.TextBox()
        Me.daRelationTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkReceivesCommunication = New System.Windows.Forms.CheckBox()
        Me.chkInheritPhoneAddress = New System.Windows.Forms.CheckBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddInvRelationType = New System.Windows.Forms.ComboBox()
        Me.DsInvRelationTypes1 = New Belbenix.dsRelationTypes()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddRole = New System.Windows.Forms.ComboBox()
        CType(Me.DsRelationTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsInvRelationTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRelProfileID
        '
        Me.txtRelProfileID.Location = New System.Drawing.Point(467, 112)
        Me.txtRelProfileID.Name = "txtRelProfileID"
        Me.txtRelProfileID.ReadOnly = True
        Me.txtRelProfileID.Size = New System.Drawing.Size(80, 26)
        Me.txtRelProfileID.TabIndex = 0
        Me.txtRelProfileID.Visible = False
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(435, 112)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(32, 23)
        Me.cmdLookup.TabIndex = 2
        Me.cmdLookup.Text = "..."
        '
        'ddRelationType
        '
        Me.ddRelationType.BackColor = System.Drawing.SystemColors.Window
        Me.ddRelationType.DataSource = Me.DsRelationTypes1
        Me.ddRelationType.DisplayMember = "RelationType.RelationType"
        Me.ddRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelationType.FormattingEnabled = True
        Me.ddRelationType.Location = New System.Drawing.Point(24, 176)
        Me.ddRelationType.Name = "ddRelationType"
        Me.ddRelationType.Size = New System.Drawing.Size(400, 26)
        Me.ddRelationType.TabIndex = 3
        Me.ddRelationType.ValueMember = "RelationType.RelationTypeId"
        '
        'DsRelationTypes1
        '
        Me.DsRelationTypes1.DataSetName = "dsRelationTypes"
        Me.DsRelationTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRelationTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "As:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(467, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Related Profile ID"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(Inverse Relation)"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(483, 48)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(80, 26)
        Me.txtProfileID.TabIndex = 8
        Me.txtProfileID.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(491, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Profile ID"
        Me.Label4.Visible = False
        '
        'chkMainContact
        '
        Me.chkMainContact.AutoSize = True
        Me.chkMainContact.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkMainContact.Location = New System.Drawing.Point(24, 380)
        Me.chkMainContact.Name = "chkMainContact"
        Me.chkMainContact.Size = New System.Drawing.Size(180, 22)
        Me.chkMainContact.TabIndex = 11
        Me.chkMainContact.TabStop = False
        Me.chkMainContact.Text = "Set as Main Contact"
        '
        'txtRelASF
        '
        Me.txtRelASF.BackColor = System.Drawing.SystemColors.Window
        Me.txtRelASF.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtRelASF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRelASF.Location = New System.Drawing.Point(24, 112)
        Me.txtRelASF.Name = "txtRelASF"
        Me.txtRelASF.ReadOnly = True
        Me.txtRelASF.Size = New System.Drawing.Size(400, 28)
        Me.txtRelASF.TabIndex = 1
        '
        'txtASF
        '
        Me.txtASF.BackColor = System.Drawing.SystemColors.Window
        Me.txtASF.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtASF.Location = New System.Drawing.Point(24, 46)
        Me.txtASF.Name = "txtASF"
        Me.txtASF.ReadOnly = True
        Me.txtASF.Size = New System.Drawing.Size(400, 28)
        Me.txtASF.TabIndex = 0
        '
        'daRelationTypes
        '
        Me.daRelationTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daRelationTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RelationType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RelationTypeId", "RelationTypeId"), New System.Data.Common.DataColumnMapping("RelationType", "RelationType"), New System.Data.Common.DataColumnMapping("RelationDescr", "RelationDescr"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType"), New System.Data.Common.DataColumnMapping("InvRelationDescr", "InvRelationDescr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("PrimaryRelation", "PrimaryRelation")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT RelationTypeId, RelationType, RelationDescr, InvRelationType, InvRelationD" & _
    "escr, DateCreated, DateChanged, PrimaryRelation FROM RelationType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'WC_ApplicationManager1
        '
        WC_ApplicationManager1.AssemblyURL = "http://development.vendor.example/app.exe"
        WC_ApplicationManager1.BetaVersion = ""
        WC_ApplicationManager1.Blog = False
        WC_ApplicationManager1.Calendar = False
        WC_ApplicationManager1.CapWiz = False
        WC_ApplicationManager1.ClientID = 0
        WC_ApplicationManager1.CMS = False
        WC_ApplicationManager1.CMS2 = False
        WC_ApplicationManager1.Committees = False
        WC_ApplicationManager1.ConnectionString = ""
        WC_ApplicationManager1.CustomerID = 0
        WC_ApplicationManager1.DatabaseServer = ""
        WC_ApplicationManager1.Directory = False
        WC_ApplicationManager1.eCommerce = False
        WC_ApplicationManager1.EmailServer = "http://application.vendor.example"
        WC_ApplicationManager1.ENews = False
        WC_ApplicationManager1.EntityManagement = False
        WC_ApplicationManager1.EntityManagementEnabled = False
        WC_ApplicationManager1.EntityManagementMaxEntities = 0
        WC_ApplicationManager1.FTPPassword = ""
        WC_ApplicationManager1.FTPPassword2 = ""
        WC_ApplicationManager1.FTPpathFromRootToCALLANIXFolder = ""
        WC_ApplicationManager1.FTPPathFromRootToCALLANIXFolder2 = ""
        WC_ApplicationManager1.FTPRoot = ""
        WC_ApplicationManager1.FTPRoot2 = ""
        WC_ApplicationManager1.FTPUsername = ""
        WC_ApplicationManager1.FTPUsername2 = ""
        WC_ApplicationManager1.FTPUseSSL = False
        WC_ApplicationManager1.FTPUseSSL2 = False
        WC_ApplicationManager1.Home_Dashboard_Default_SelectedTabIndex = 0
        WC_ApplicationManager1.Host = ""
        WC_ApplicationManager1.InitialCatalog = ""
        WC_ApplicationManager1.Internal = False
        WC_ApplicationManager1.IsLegacyClient = False
        WC_ApplicationManager1.LegacyDirectory = False
        WC_ApplicationManager1.LicKey = ""
        WC_ApplicationManager1.LocalSettingsStorageFolderPath = "C:\Program Files (x86)\Microsoft Visual Studio 12.0\Common7\IDE\Settings"
        WC_ApplicationManager1.MaxEntiiesToManage = 0
        WC_ApplicationManager1.MessengerPort = "5000"
        WC_ApplicationManager1.MessengerServer = "application.vendor.example"
        WC_ApplicationManager1.Pass = ""
        WC_ApplicationManager1.Password = ""
        WC_ApplicationManager1.ProductLicenses = CType(resources.GetObject("WC_ApplicationManager1.ProductLicenses"), System.Collections.Generic.List(Of WelviNo.WC_ProductLicense))
        WC_ApplicationManager1.Profile_Search_Operator = ""
        WC_ApplicationManager1.ProjectManagement = False
        WC_ApplicationManager1.ReportWriter = False
        WC_ApplicationManager1.ROSqlPassword = ""
        WC_ApplicationManager1.ROSqlUsername = ""
        WC_ApplicationManager1.SecurityManager = WC_SecurityManager1
        WC_ApplicationManager1.SEODirectory = False
        WC_ApplicationManager1.Server1_ServerName = ""
        WC_ApplicationManager1.Server1_SharedFolderFTPPassword = ""
        WC_ApplicationManager1.Server1_SharedFolderFTPRoot = ""
        WC_ApplicationManager1.Server1_SharedFolderFTPUsername = ""
        WC_ApplicationManager1.Server1_SharedFolderHTTPPath = ""
        WC_ApplicationManager1.Server1_SharedFolderLocalPath = ""
        WC_ApplicationManager1.Server1_SharedFolderPathFromRootToSharedDirectory = ""
        WC_ApplicationManager1.Server2_SharedFolderFTPPassword = ""
        WC_ApplicationManager1.Server2_SharedFolderFTPRoot = ""
        WC_ApplicationManager1.Server2_SharedFolderFTPUsername = ""
        WC_ApplicationManager1.Server2_SharedFolderHTTPPath = ""
        WC_ApplicationManager1.Server2_SharedFolderLocalPath = ""
        WC_ApplicationManager1.Server2_SharedFolderPathFromRootToSharedDirectory = ""
        WC_ApplicationManager1.Settings = CType(resources.GetObject("WC_ApplicationManager1.Settings"), System.Collections.ObjectModel.Collection(Of BelreNo.WC_Setting))
        WC_ApplicationManager1.SLL_HTTP_URL = ""
        WC_ApplicationManager1.SocialNetwork = False
        WC_ApplicationManager1.SSL_HTTPS_URL = ""
        WC_ApplicationManager1.StorageSpace = 5.0R
        WC_ApplicationManager1.Survey = False
        WC_ApplicationManager1.SystemSettings = Nothing
        WC_ApplicationManager1.ToolboxFramework = False
        WC_ApplicationManager1.URLManagement = False
        WC_ApplicationManager1.UserLicenses = 20
        WC_ApplicationManager1.Username = ""
        WC_ApplicationManager1.UsesBeta = False
        WC_ApplicationManager1.WC_Corp_ProfileID = 0
        WC_ApplicationManager1.WC_DepartmentID = 0
        WC_ApplicationManager1.WC_Email = ""
        WC_ApplicationManager1.WC_FullName = ""
        WC_ApplicationManager1.WC_LevelCode = ""
        WC_ApplicationManager1.WC_Password = ""
        WC_ApplicationManager1.WC_StandardVersion = False
        WC_ApplicationManager1.WC_SubDepartmentID = 0
        WC_ApplicationManager1.WC_Username = ""
        WC_ApplicationManager1.WC_UserNum = 0
        WC_ApplicationManager1.WC_UserRole = ""
        WC_ApplicationManager1.WC_UserRoleID = 0
        WC_ApplicationManager1.Belbenix_NewsContentIDs = ""
        WC_ApplicationManager1.QuadaTix_ETWebService_Interface = "http://ws.exacttarget.com/ETWS/ETWS.asmx"
        WC_ApplicationManager1.QuadaTix_net_authorize_api_Service = "https://api.authorize.net/soap/v1/Service.asmx"
        WC_ApplicationManager1.QuadaTix_ws_CapWiz_2_capwizxc = "https://ssl.capwiz.com/xcapi2_0/"
        WC_ApplicationManager1.QuadaTix_ws_CapWiz_3_capwizxc = "https://ssl.capwiz.com/xcapi2_0/"
        WC_ApplicationManager1.QuadaTix_ws_CapWiz_capwizxc = "http://capwiz.com/xcapi/"
        WC_ApplicationManager1.QuadaTix_ws_WCExternalService_WCExternalService = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCExternalService.asmx"
        WC_ApplicationManager1.QuadaTix_ws_WCInternalService_WCInternalService = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCInternalService.asmx"
        WC_ApplicationManager1.QuadaTix_ws_WCWebControlServices_WCWebControlService = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx"
        WC_ApplicationManager1.QuadaTix_ws_ZipCode_USZip = "http://www.webservicex.net/uszip.asmx"
        WC_ApplicationManager1.QuadaTix_wsReports_EVRATOR_Reports = "https://wcws.vendor.example/WC_Login/EVRATOR_Reports.asmx"
        WC_ApplicationManager1.WebRoot = "http://rollout.vendor.example"
        WC_ApplicationManager1.WebRootLocalPath = ""
        WC_ApplicationManager1.WebServerDirectory = ""
        WC_ApplicationManager1.WebsiteRootIsCALLANIXFolder = False
        WC_ApplicationManager1.WPF_Theme = ""
        WC_ApplicationManager1.Zip4Lookup = False
        WC_ApplicationManager1.ZipCodeLookup = False
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager1.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdSave
        '
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(24, 454)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 28)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Location = New System.Drawing.Point(128, 454)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 28)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(310, 18)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "CREATE A NEW PROFILE RELATION:"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Is Related To:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkReceivesCommunication
        '
        Me.chkReceivesCommunication.AutoSize = True
        Me.chkReceivesCommunication.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkReceivesCommunication.Location = New System.Drawing.Point(24, 404)
        Me.chkReceivesCommunication.Name = "chkReceivesCommunication"
        Me.chkReceivesCommunication.Size = New System.Drawing.Size(260, 22)
        Me.chkReceivesCommunication.TabIndex = 18
        Me.chkReceivesCommunication.Text = "Set to Receive Communication"
        '
        'chkInheritPhoneAddress
        '
        Me.chkInheritPhoneAddress.AutoSize = True
        Me.chkInheritPhoneAddress.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkInheritPhoneAddress.Location = New System.Drawing.Point(24, 428)
        Me.chkInheritPhoneAddress.Name = "chkInheritPhoneAddress"
        Me.chkInheritPhoneAddress.Size = New System.Drawing.Size(260, 22)
        Me.chkInheritPhoneAddress.TabIndex = 18
        Me.chkInheritPhoneAddress.Text = "Set to Parent Address"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(24, 291)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(400, 26)
        Me.txtTitle.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 18)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Relation's Title:"
        '
        'ddInvRelationType
        '
        Me.ddInvRelationType.BackColor = System.Drawing.SystemColors.Window
        Me.ddInvRelationType.DataSource = Me.DsInvRelationTypes1
        Me.ddInvRelationType.DisplayMember = "RelationType.RelationType"
        Me.ddInvRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddInvRelationType.Enabled = False
        Me.ddInvRelationType.FormattingEnabled = True
        Me.ddInvRelationType.Location = New System.Drawing.Point(24, 240)
        Me.ddInvRelationType.Name = "ddInvRelationType"
        Me.ddInvRelationType.Size = New System.Drawing.Size(400, 26)
        Me.ddInvRelationType.TabIndex = 4
        Me.ddInvRelationType.ValueMember = "RelationType.RelationTypeId"
        '
        'DsInvRelationTypes1
        '
        Me.DsInvRelationTypes1.DataSetName = "dsRelationTypes"
        Me.DsInvRelationTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInvRelationTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 18)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Relation's Role:"
        '
        'ddRole
        '
        Me.ddRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRole.FormattingEnabled = True
        Me.ddRole.Location = New System.Drawing.Point(24, 341)
        Me.ddRole.Name = "ddRole"
        Me.ddRole.Size = New System.Drawing.Size(400, 26)
        Me.ddRole.TabIndex = 23
        '
        'frmProfileRelationsInsert
        '
        Me.ClientSize = New System.Drawing.Size(604, 495)
        Me.Controls.Add(Me.ddRole)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ddInvRelationType)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtASF)
        Me.Controls.Add(Me.txtRelASF)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.txtRelProfileID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkReceivesCommunication)
        Me.Controls.Add(Me.chkInheritPhoneAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkMainContact)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddRelationType)
        Me.Controls.Add(Me.cmdLookup)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProfileRelationsInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Profile Relation"
        CType(Me.DsRelationTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsInvRelationTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents txtRelASF As System.Windows.Forms.TextBox
    Public WithEvents txtASF As System.Windows.Forms.TextBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsRelationTypes1 As Belbenix.dsRelationTypes
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents daRelationTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents chkReceivesCommunication As System.Windows.Forms.CheckBox
    Public WithEvents chkInheritPhoneAddress As System.Windows.Forms.CheckBox
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsInvRelationTypes1 As Belbenix.dsRelationTypes
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddRole As System.Windows.Forms.ComboBox
    Friend WithEvents ddInvRelationType As Windows.Forms.ComboBox
End Class
