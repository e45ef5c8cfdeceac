<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBenefitTypeCodes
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim WC_ApplicationManager2 As BelreNo.WC_ApplicationManager = New BelreNo.WC_ApplicationManager()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBenefitTypeCodes))
        Dim WC_SecurityManager2 As BelreNo.WC_SecurityManager = New BelreNo.WC_SecurityManager()
        Me.dgCodes = New System.Windows.Forms.DataGrid()
        Me.dsCodes = New System.Data.DataSet()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkEvent = New System.Windows.Forms.CheckBox()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.txtCodeOLD = New System.Windows.Forms.TextBox()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numValue = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblId = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.dgCodes.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.CaptionText = "Codes"
        Me.dgCodes.DataMember = ""
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.Location = New System.Drawing.Point(16, 217)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.PreferredColumnWidth = 350
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.Size = New System.Drawing.Size(736, 231)
        Me.dgCodes.TabIndex = 0
        Me.dgCodes.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.dsCodes.DataSetName = "NewDataSet"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DataGridTableStyle1.DataGrid = Me.dgCodes
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridBoolColumn1})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "Affiliation"
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "AffCode"
        Me.DataGridTextBoxColumn2.MappingName = "AffCode"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.Width = 75
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Description"
        Me.DataGridTextBoxColumn3.MappingName = "Descr"
        Me.DataGridTextBoxColumn3.NullText = ""
        Me.DataGridTextBoxColumn3.Width = 300
        Me.DataGridBoolColumn1.HeaderText = "Public"
        Me.DataGridBoolColumn1.MappingName = "PublicDisplay"
        Me.DataGridBoolColumn1.NullText = ""
        Me.DataGridBoolColumn1.Width = 75
        Me.cmdNew.AutoSize = True
        Me.cmdNew.Location = New System.Drawing.Point(16, 44)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 28)
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.Text = "New"
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(120, 44)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 28)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Location = New System.Drawing.Point(224, 44)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 28)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Location = New System.Drawing.Point(328, 44)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 28)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        WC_ApplicationManager2.AssemblyURL = "http://development.vendorhost.example/quadatix.exe"
        WC_ApplicationManager2.BetaVersion = ""
        WC_ApplicationManager2.Blog = False
        WC_ApplicationManager2.Calendar = False
        WC_ApplicationManager2.CapWiz = False
        WC_ApplicationManager2.CGIGoCastEnabled = False
        WC_ApplicationManager2.CGIGoCastEncodedCustomerId = ""
        WC_ApplicationManager2.ClientID = 0
        WC_ApplicationManager2.CMS = False
        WC_ApplicationManager2.CMS2 = False
        WC_ApplicationManager2.Committees = False
        WC_ApplicationManager2.ConnectionString = ""
        WC_ApplicationManager2.CustomerID = 0
        WC_ApplicationManager2.DatabaseServer = ""
        WC_ApplicationManager2.Directory = False
        WC_ApplicationManager2.eCommerce = False
        WC_ApplicationManager2.EmailServer = "http://application.vendorhost.example"
        WC_ApplicationManager2.ENews = False
        WC_ApplicationManager2.EntityManagement = False
        WC_ApplicationManager2.EntityManagementEnabled = False
        WC_ApplicationManager2.EntityManagementMaxEntities = 0
        WC_ApplicationManager2.FTPPassword = ""
        WC_ApplicationManager2.FTPPassword2 = ""
        WC_ApplicationManager2.FTPpathFromRootToCALLANIXFolder = ""
        WC_ApplicationManager2.FTPPathFromRootToCALLANIXFolder2 = ""
        WC_ApplicationManager2.FTPRoot = ""
        WC_ApplicationManager2.FTPRoot2 = ""
        WC_ApplicationManager2.FTPUsername = ""
        WC_ApplicationManager2.FTPUsername2 = ""
        WC_ApplicationManager2.FTPUseSSL = False
        WC_ApplicationManager2.FTPUseSSL2 = False
        WC_ApplicationManager2.Home_Dashboard_Default_SelectedTabIndex = 0
        WC_ApplicationManager2.Host = ""
        WC_ApplicationManager2.InitialCatalog = ""
        WC_ApplicationManager2.Internal = False
        WC_ApplicationManager2.IsLegacyClient = False
        WC_ApplicationManager2.LegacyDirectory = False
        WC_ApplicationManager2.LicKey = ""
        WC_ApplicationManager2.LocalSettingsStorageFolderPath = "C:\Program Files (x86)\Microsoft Visual Studio 14.0\Common7\IDE\Settings"
        WC_ApplicationManager2.MaxEntiiesToManage = 0
        WC_ApplicationManager2.MessengerPort = "5000"
        WC_ApplicationManager2.MessengerServer = "application.vendorhost.example"
        WC_ApplicationManager2.Pass = ""
        WC_ApplicationManager2.Password = ""
        WC_ApplicationManager2.ProductLicenses = CType(resources.GetObject("WC_ApplicationManager2.ProductLicenses"), System.Collections.Generic.List(Of WelviNo.WC_ProductLicense))
        WC_ApplicationManager2.Profile_Search_Operator = ""
        WC_ApplicationManager2.ProjectManagement = False
        WC_ApplicationManager2.ReportWriter = False
        WC_ApplicationManager2.ROSqlPassword = ""
        WC_ApplicationManager2.ROSqlUsername = ""
        WC_SecurityManager2.CacheMinutes = 0
        WC_SecurityManager2.ConnectionString = ""
        WC_SecurityManager2.DataListMappingFieldListScope = BelreNo.WC_DataManagerBase.DataListObjectMappingFieldListScope.Full
        WC_SecurityManager2.TransactionConnection = Nothing
        WC_SecurityManager2.TransactionObject = Nothing
        WC_ApplicationManager2.SecurityManager = WC_SecurityManager2
        WC_ApplicationManager2.SEODirectory = False
        WC_ApplicationManager2.Server1_ServerName = ""
        WC_ApplicationManager2.Server1_SharedFolderFTPPassword = ""
        WC_ApplicationManager2.Server1_SharedFolderFTPRoot = ""
        WC_ApplicationManager2.Server1_SharedFolderFTPUsername = ""
        WC_ApplicationManager2.Server1_SharedFolderHTTPPath = ""
        WC_ApplicationManager2.Server1_SharedFolderLocalPath = ""
        WC_ApplicationManager2.Server1_SharedFolderPathFromRootToSharedDirectory = ""
        WC_ApplicationManager2.Server2_SharedFolderFTPPassword = ""
        WC_ApplicationManager2.Server2_SharedFolderFTPRoot = ""
        WC_ApplicationManager2.Server2_SharedFolderFTPUsername = ""
        WC_ApplicationManager2.Server2_SharedFolderHTTPPath = ""
        WC_ApplicationManager2.Server2_SharedFolderLocalPath = ""
        WC_ApplicationManager2.Server2_SharedFolderPathFromRootToSharedDirectory = ""
        WC_ApplicationManager2.Settings = CType(resources.GetObject("WC_ApplicationManager2.Settings"), System.Collections.ObjectModel.Collection(Of BelreNo.WC_Setting))
        WC_ApplicationManager2.SLL_HTTP_URL = ""
        WC_ApplicationManager2.SocialNetwork = False
        WC_ApplicationManager2.SSL_HTTPS_URL = ""
        WC_ApplicationManager2.StorageSpace = 5.0R
        WC_ApplicationManager2.Survey = False
        WC_ApplicationManager2.SvmGuideId = Nothing
        WC_ApplicationManager2.SystemSettings = Nothing
        WC_ApplicationManager2.ToolboxFramework = False
        WC_ApplicationManager2.URLManagement = False
        WC_ApplicationManager2.UserLicenses = 20
        WC_ApplicationManager2.Username = ""
        WC_ApplicationManager2.UsesBeta = False
        WC_ApplicationManager2.WC_Corp_ProfileID = 0
        WC_ApplicationManager2.WC_DepartmentID = 0
        WC_ApplicationManager2.WC_Email = ""
        WC_ApplicationManager2.WC_FullName = ""
        WC_ApplicationManager2.WC_LevelCode = ""
        WC_ApplicationManager2.WC_Password = ""
        WC_ApplicationManager2.WC_StandardVersion = False
        WC_ApplicationManager2.WC_SubDepartmentID = 0
        WC_ApplicationManager2.WC_Username = ""
        WC_ApplicationManager2.WC_UserNum = 0
        WC_ApplicationManager2.WC_UserRole = ""
        WC_ApplicationManager2.WC_UserRoleID = 0
        WC_ApplicationManager2.Belbenix_NewsContentIDs = ""
        WC_ApplicationManager2.QuadaTix_ETWebService_Interface = "http://ws.exacttarget.com/ETWS/ETWS.asmx"
        WC_ApplicationManager2.QuadaTix_net_authorize_api_Service = "https://api.authorize.net/soap/v1/Service.asmx"
        WC_ApplicationManager2.QuadaTix_ws_CapWiz_2_capwizxc = "https://ssl.capwiz.com/xcapi2_0/"
        WC_ApplicationManager2.QuadaTix_ws_CapWiz_3_capwizxc = "https://ssl.capwiz.com/xcapi2_0/"
        WC_ApplicationManager2.QuadaTix_ws_CapWiz_capwizxc = "http://capwiz.com/xcapi/"
        WC_ApplicationManager2.QuadaTix_ws_WCExternalService_WCExternalService = "http://rollout.vendorhost.example/CALLANIX/External/WCWebServices/WCExternalService.asmx"
        WC_ApplicationManager2.QuadaTix_ws_WCInternalService_WCInternalService = "http://rollout.vendorhost.example/CALLANIX/External/WCWebServices/WCInternalService.asmx"
        WC_ApplicationManager2.QuadaTix_ws_WCWebControlServices_WCWebControlService = "http://rollout.vendorhost.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx"
        WC_ApplicationManager2.QuadaTix_ws_ZipCode_USZip = "http://www.webservicex.net/uszip.asmx"
        WC_ApplicationManager2.QuadaTix_wsReports_EVRATOR_Reports = "https://wcws.vendorhost.example/WC_Login/EVRATOR_Reports.asmx"
        WC_ApplicationManager2.WebRoot = "http://rollout.vendorhost.example"
        WC_ApplicationManager2.WebRootLocalPath = ""
        WC_ApplicationManager2.WebServerDirectory = ""
        WC_ApplicationManager2.WebsiteRootIsCALLANIXFolder = False
        WC_ApplicationManager2.WPF_Theme = ""
        WC_ApplicationManager2.Zip4Lookup = False
        WC_ApplicationManager2.ZipCodeLookup = False
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager2.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "BENEFIT TYPE CODES:"
        Me.txtName.Location = New System.Drawing.Point(17, 42)
        Me.txtName.MaxLength = 150
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(296, 26)
        Me.txtName.TabIndex = 6
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblId)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.numValue)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkEvent)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 121)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code"
        Me.chkEvent.AutoSize = True
        Me.chkEvent.Location = New System.Drawing.Point(17, 74)
        Me.chkEvent.Name = "chkEvent"
        Me.chkEvent.Size = New System.Drawing.Size(128, 22)
        Me.chkEvent.TabIndex = 8
        Me.chkEvent.Text = "Event Benefit"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.daCodes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCodes.InsertCommand = Me.SqlInsertCommand1
        Me.daCodes.SelectCommand = Me.SqlSelectCommand1
        Me.daCodes.UpdateCommand = Me.SqlUpdateCommand1
        Me.txtCodeOLD.Location = New System.Drawing.Point(576, 32)
        Me.txtCodeOLD.Name = "txtCodeOLD"
        Me.txtCodeOLD.Size = New System.Drawing.Size(96, 26)
        Me.txtCodeOLD.TabIndex = 10
        Me.txtCodeOLD.Visible = False
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(728, 188)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 31
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 18)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Name"
        Me.numValue.DecimalPlaces = 2
        Me.numValue.Location = New System.Drawing.Point(322, 43)
        Me.numValue.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numValue.Name = "numValue"
        Me.numValue.Size = New System.Drawing.Size(176, 26)
        Me.numValue.TabIndex = 10
        Me.numValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numValue.ThousandsSeparator = True
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(319, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Value"
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(565, 45)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(18, 18)
        Me.lblId.TabIndex = 12
        Me.lblId.Text = "0"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(530, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Id:"
        Me.ClientSize = New System.Drawing.Size(768, 466)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.txtCodeOLD)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBenefitTypeCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Benefit Type Codes"
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dgCodes As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dsCodes As System.Data.DataSet
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daCodes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents txtCodeOLD As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEvent As System.Windows.Forms.CheckBox
End Class
