' Designer code for frmWebContentMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. The SQL of daWebContent (the adapter the save updates) is written from
' the typed data sets' columns and the table's identity key.
Partial Class frmWebContentMain

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection()
        Me.daWebContentDataExportParameters = New System.Data.SqlClient.SqlDataAdapter()
        Me.DsWebContentDataExportParameters1 = New Belbenix.dsWebContentDataExportParameters()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddUserRole = New System.Windows.Forms.ComboBox()
        Me.dgContentViews = New Xceed.Grid.GridControl()
        Me.dgReportParameters = New Xceed.Grid.GridControl()
        Me.dgDataExport = New Xceed.Grid.GridControl()
        Me.dgAnnonymousWebInterestTypes = New Xceed.Grid.GridControl()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtContentTitle = New System.Windows.Forms.TextBox()
        Me.txtContentDescr = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.chkRestrictForMembersOnly = New System.Windows.Forms.CheckBox()
        Me.chkRestrictForAffiliations = New System.Windows.Forms.CheckBox()
        Me.txtMenuText = New System.Windows.Forms.TextBox()
        Me.txtPageTitle = New System.Windows.Forms.TextBox()
        Me.ddContentFormat = New System.Windows.Forms.ComboBox()
        Me.ddContentType = New System.Windows.Forms.ComboBox()
        Me.ddReferralType = New System.Windows.Forms.ComboBox()
        Me.ReferralTypeLabel = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtMetaDescr = New System.Windows.Forms.TextBox()
        Me.txtMetaKeywords = New System.Windows.Forms.TextBox()
        Me.cmdFileLookUp = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtFileType = New System.Windows.Forms.TextBox()
        Me.grpHTML = New System.Windows.Forms.GroupBox()
        Me.grpFile = New System.Windows.Forms.GroupBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daWebContentType = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileLookUpReturnTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpAccessProperties = New System.Windows.Forms.GroupBox()
        Me.ddAffCodes = New System.Windows.Forms.ComboBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.bsWebContent = New System.Windows.Forms.BindingSource()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daWebContent = New System.Data.SqlClient.SqlDataAdapter()
        Me.ddNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtContentID = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.grpAffiliations = New System.Windows.Forms.GroupBox()
        Me.DsWebContentAffCodes1 = New Belbenix.dsWebContentAffCodes()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daWebContentAffCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.dteContentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtrestrictedAccessMessage = New System.Windows.Forms.TextBox()
        Me.chkShowRestrictedAsTeaser = New System.Windows.Forms.CheckBox()
        Me.dgAffCodes = New Xceed.Grid.GridControl()
        Me.lnkOpenFile = New System.Windows.Forms.LinkLabel()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkApproved = New System.Windows.Forms.CheckBox()
        Me.ddApprovedBy = New System.Windows.Forms.ComboBox()
        Me.dteApprovedDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotifyEmail = New System.Windows.Forms.TextBox()
        Me.grpReportFile = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddReportDirectExportType = New System.Windows.Forms.ComboBox()
        Me.chkReportDirectExport = New System.Windows.Forms.CheckBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.DsWebContent1 = New Belbenix.dsWebContent()
        Me.DsWebContentType1 = New Belbenix.dsWebContentType()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.daWebContentViews = New System.Data.SqlClient.SqlDataAdapter()
        Me.DsWebContentViews1 = New Belbenix.dsWebContentViews()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DsWebContentReportParameters1 = New Belbenix.dsWebContentReportParameters()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daWebContentReportParameters = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdAcceptReportParameters = New System.Windows.Forms.Button()
        Me.lblLoadingReportParameters = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLoadParameters = New System.Windows.Forms.Label()
        Me.lnkHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.DsWebContentReportParameters2 = New Belbenix.dsWebContentReportParameters()
        Me.ddDatExportType = New System.Windows.Forms.ComboBox()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.grpDataExport = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkInternal = New System.Windows.Forms.CheckBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.grpAnnonymousWebInterests = New System.Windows.Forms.GroupBox()
        Me.cmdAddAnnonWebInterest = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ddAnnonymousWebInterestType = New System.Windows.Forms.ComboBox()
        Me.dsWebContentAnnonymousWebInterestTypesDropDown = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.SqlSelectCommand6.Connection = Me.SqlConnection2
        Me.SqlConnection2.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daWebContentDataExportParameters.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection2)
        Me.SqlSelectCommand1.Connection = Me.SqlConnection2
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daWebContentType.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection2)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection2
        Me.SqlInsertCommand1.Connection = Me.SqlConnection2
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection2
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection2
        '
        'daWebContent
        '
        Me.daWebContent.DeleteCommand = Me.SqlDeleteCommand1
        Me.daWebContent.InsertCommand = Me.SqlInsertCommand1
        Me.daWebContent.SelectCommand = Me.SqlSelectCommand2
        Me.daWebContent.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebContent", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContentID", "ContentID"), New System.Data.Common.DataColumnMapping("ContentTitle", "ContentTitle"), New System.Data.Common.DataColumnMapping("ContentDescr", "ContentDescr"), New System.Data.Common.DataColumnMapping("ContentFormat", "ContentFormat"), New System.Data.Common.DataColumnMapping("FileType", "FileType"), New System.Data.Common.DataColumnMapping("ContentTypeID", "ContentTypeID"), New System.Data.Common.DataColumnMapping("HTML", "HTML"), New System.Data.Common.DataColumnMapping("ReferralType", "ReferralType"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Expires", "Expires"), New System.Data.Common.DataColumnMapping("DateExpires", "DateExpires"), New System.Data.Common.DataColumnMapping("Approved", "Approved"), New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"), New System.Data.Common.DataColumnMapping("ApprovedDate", "ApprovedDate"), New System.Data.Common.DataColumnMapping("RestrictForMembersOnly", "RestrictForMembersOnly"), New System.Data.Common.DataColumnMapping("RestrictForAffiliations", "RestrictForAffiliations"), New System.Data.Common.DataColumnMapping("MenuText", "MenuText"), New System.Data.Common.DataColumnMapping("MetaKeywords", "MetaKeywords"), New System.Data.Common.DataColumnMapping("MetaDescription", "MetaDescription"), New System.Data.Common.DataColumnMapping("PageTitle", "PageTitle"), New System.Data.Common.DataColumnMapping("ContentDate", "ContentDate"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("RestrictedMessage", "RestrictedMessage"), New System.Data.Common.DataColumnMapping("ShowRestrictedAsTeaser", "ShowRestrictedAsTeaser"), New System.Data.Common.DataColumnMapping("ReportDirectExport", "ReportDirectExport"), New System.Data.Common.DataColumnMapping("ReportDirectExportType", "ReportDirectExportType"), New System.Data.Common.DataColumnMapping("NotifyEmail", "NotifyEmail"), New System.Data.Common.DataColumnMapping("Internal", "Internal"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("SQl", "SQl"), New System.Data.Common.DataColumnMapping("SQLDirectExportType", "SQLDirectExportType"), New System.Data.Common.DataColumnMapping("RoleID", "RoleID")})})
        Me.daWebContent.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTy" &
    "peID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy," &
    " ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKe" &
    "ywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, DateCha" &
    "nged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExport, ReportDirec" &
    "tExportType, NotifyEmail, Internal, StartDate, SQl, SQLDirectExportType, RoleID " &
    "FROM WebContent"
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO WebContent (ContentTitle, ContentDescr, ContentFormat, FileType, Con" &
    "tentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, Appro" &
    "vedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, " &
    "MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, D" &
    "ateChanged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExport, Repor" &
    "tDirectExportType, NotifyEmail, Internal, StartDate, SQl, SQLDirectExportType, R" &
    "oleID) VALUES (@ContentTitle, @ContentDescr, @ContentFormat, @FileType, @Content" &
    "TypeID, @HTML, @ReferralType, @ProfileID, @Expires, @DateExpires, @Approved, @Ap" &
    "provedBy, @ApprovedDate, @RestrictForMembersOnly, @RestrictForAffiliations, @Men" &
    "uText, @MetaKeywords, @MetaDescription, @PageTitle, @ContentDate, @ChangedBy, @D" &
    "ateCreated, @DateChanged, @RestrictedMessage, @ShowRestrictedAsTeaser, @ReportDi" &
    "rectExport, @ReportDirectExportType, @NotifyEmail, @Internal, @StartDate, @SQl, " &
    "@SQLDirectExportType, @RoleID); SELECT ContentID, ContentTitle, ContentDescr, Co" &
    "ntentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, Da" &
    "teExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictF" &
    "orAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ContentDate," &
    " ChangedBy, DateCreated, DateChanged, RestrictedMessage, ShowRestrictedAsTeaser," &
    " ReportDirectExport, ReportDirectExportType, NotifyEmail, Internal, StartDate, S" &
    "Ql, SQLDirectExportType, RoleID FROM WebContent WHERE (ContentID = SCOPE_IDENTIT" &
    "Y())"
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ContentTitle", System.Data.SqlDbType.NVarChar, 0, "ContentTitle"), New System.Data.SqlClient.SqlParameter("@ContentDescr", System.Data.SqlDbType.NVarChar, 0, "ContentDescr"), New System.Data.SqlClient.SqlParameter("@ContentFormat", System.Data.SqlDbType.NVarChar, 0, "ContentFormat"), New System.Data.SqlClient.SqlParameter("@FileType", System.Data.SqlDbType.NVarChar, 0, "FileType"), New System.Data.SqlClient.SqlParameter("@ContentTypeID", System.Data.SqlDbType.Int, 4, "ContentTypeID"), New System.Data.SqlClient.SqlParameter("@HTML", System.Data.SqlDbType.NText, 0, "HTML"), New System.Data.SqlClient.SqlParameter("@ReferralType", System.Data.SqlDbType.NVarChar, 0, "ReferralType"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.Bit, 1, "Expires"), New System.Data.SqlClient.SqlParameter("@DateExpires", System.Data.SqlDbType.DateTime, 8, "DateExpires"), New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 1, "Approved"), New System.Data.SqlClient.SqlParameter("@ApprovedBy", System.Data.SqlDbType.Int, 4, "ApprovedBy"), New System.Data.SqlClient.SqlParameter("@ApprovedDate", System.Data.SqlDbType.DateTime, 8, "ApprovedDate"), New System.Data.SqlClient.SqlParameter("@RestrictForMembersOnly", System.Data.SqlDbType.Bit, 1, "RestrictForMembersOnly"), New System.Data.SqlClient.SqlParameter("@RestrictForAffiliations", System.Data.SqlDbType.Bit, 1, "RestrictForAffiliations"), New System.Data.SqlClient.SqlParameter("@MenuText", System.Data.SqlDbType.NVarChar, 0, "MenuText"), New System.Data.SqlClient.SqlParameter("@MetaKeywords", System.Data.SqlDbType.NVarChar, 0, "MetaKeywords"), New System.Data.SqlClient.SqlParameter("@MetaDescription", System.Data.SqlDbType.NVarChar, 0, "MetaDescription"), New System.Data.SqlClient.SqlParameter("@PageTitle", System.Data.SqlDbType.NVarChar, 0, "PageTitle"), New System.Data.SqlClient.SqlParameter("@ContentDate", System.Data.SqlDbType.DateTime, 8, "ContentDate"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@RestrictedMessage", System.Data.SqlDbType.NVarChar, 0, "RestrictedMessage"), New System.Data.SqlClient.SqlParameter("@ShowRestrictedAsTeaser", System.Data.SqlDbType.Bit, 1, "ShowRestrictedAsTeaser"), New System.Data.SqlClient.SqlParameter("@ReportDirectExport", System.Data.SqlDbType.Bit, 1, "ReportDirectExport"), New System.Data.SqlClient.SqlParameter("@ReportDirectExportType", System.Data.SqlDbType.NVarChar, 0, "ReportDirectExportType"), New System.Data.SqlClient.SqlParameter("@NotifyEmail", System.Data.SqlDbType.NVarChar, 0, "NotifyEmail"), New System.Data.SqlClient.SqlParameter("@Internal", System.Data.SqlDbType.Bit, 1, "Internal"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@SQl", System.Data.SqlDbType.NVarChar, 0, "SQl"), New System.Data.SqlClient.SqlParameter("@SQLDirectExportType", System.Data.SqlDbType.NVarChar, 0, "SQLDirectExportType"), New System.Data.SqlClient.SqlParameter("@RoleID", System.Data.SqlDbType.Int, 4, "RoleID")})
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE WebContent SET ContentTitle = @ContentTitle, ContentDescr = @ContentDescr" &
    ", ContentFormat = @ContentFormat, FileType = @FileType, ContentTypeID = @Content" &
    "TypeID, HTML = @HTML, ReferralType = @ReferralType, ProfileID = @ProfileID, Expi" &
    "res = @Expires, DateExpires = @DateExpires, Approved = @Approved, ApprovedBy = @" &
    "ApprovedBy, ApprovedDate = @ApprovedDate, RestrictForMembersOnly = @RestrictForM" &
    "embersOnly, RestrictForAffiliations = @RestrictForAffiliations, MenuText = @Menu" &
    "Text, MetaKeywords = @MetaKeywords, MetaDescription = @MetaDescription, PageTitl" &
    "e = @PageTitle, ContentDate = @ContentDate, ChangedBy = @ChangedBy, DateCreated " &
    "= @DateCreated, DateChanged = @DateChanged, RestrictedMessage = @RestrictedMessa" &
    "ge, ShowRestrictedAsTeaser = @ShowRestrictedAsTeaser, ReportDirectExport = @Repo" &
    "rtDirectExport, ReportDirectExportType = @ReportDirectExportType, NotifyEmail = " &
    "@NotifyEmail, Internal = @Internal, StartDate = @StartDate, SQl = @SQl, SQLDirec" &
    "tExportType = @SQLDirectExportType, RoleID = @RoleID WHERE (ContentID = @Origina" &
    "l_ContentID); SELECT ContentID, ContentTitle, ContentDescr, ContentFormat, FileT" &
    "ype, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approve" &
    "d, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, Me" &
    "nuText, MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCr" &
    "eated, DateChanged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExpor" &
    "t, ReportDirectExportType, NotifyEmail, Internal, StartDate, SQl, SQLDirectExpor" &
    "tType, RoleID FROM WebContent WHERE (ContentID = @ContentID)"
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ContentTitle", System.Data.SqlDbType.NVarChar, 0, "ContentTitle"), New System.Data.SqlClient.SqlParameter("@ContentDescr", System.Data.SqlDbType.NVarChar, 0, "ContentDescr"), New System.Data.SqlClient.SqlParameter("@ContentFormat", System.Data.SqlDbType.NVarChar, 0, "ContentFormat"), New System.Data.SqlClient.SqlParameter("@FileType", System.Data.SqlDbType.NVarChar, 0, "FileType"), New System.Data.SqlClient.SqlParameter("@ContentTypeID", System.Data.SqlDbType.Int, 4, "ContentTypeID"), New System.Data.SqlClient.SqlParameter("@HTML", System.Data.SqlDbType.NText, 0, "HTML"), New System.Data.SqlClient.SqlParameter("@ReferralType", System.Data.SqlDbType.NVarChar, 0, "ReferralType"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.Bit, 1, "Expires"), New System.Data.SqlClient.SqlParameter("@DateExpires", System.Data.SqlDbType.DateTime, 8, "DateExpires"), New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 1, "Approved"), New System.Data.SqlClient.SqlParameter("@ApprovedBy", System.Data.SqlDbType.Int, 4, "ApprovedBy"), New System.Data.SqlClient.SqlParameter("@ApprovedDate", System.Data.SqlDbType.DateTime, 8, "ApprovedDate"), New System.Data.SqlClient.SqlParameter("@RestrictForMembersOnly", System.Data.SqlDbType.Bit, 1, "RestrictForMembersOnly"), New System.Data.SqlClient.SqlParameter("@RestrictForAffiliations", System.Data.SqlDbType.Bit, 1, "RestrictForAffiliations"), New System.Data.SqlClient.SqlParameter("@MenuText", System.Data.SqlDbType.NVarChar, 0, "MenuText"), New System.Data.SqlClient.SqlParameter("@MetaKeywords", System.Data.SqlDbType.NVarChar, 0, "MetaKeywords"), New System.Data.SqlClient.SqlParameter("@MetaDescription", System.Data.SqlDbType.NVarChar, 0, "MetaDescription"), New System.Data.SqlClient.SqlParameter("@PageTitle", System.Data.SqlDbType.NVarChar, 0, "PageTitle"), New System.Data.SqlClient.SqlParameter("@ContentDate", System.Data.SqlDbType.DateTime, 8, "ContentDate"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@RestrictedMessage", System.Data.SqlDbType.NVarChar, 0, "RestrictedMessage"), New System.Data.SqlClient.SqlParameter("@ShowRestrictedAsTeaser", System.Data.SqlDbType.Bit, 1, "ShowRestrictedAsTeaser"), New System.Data.SqlClient.SqlParameter("@ReportDirectExport", System.Data.SqlDbType.Bit, 1, "ReportDirectExport"), New System.Data.SqlClient.SqlParameter("@ReportDirectExportType", System.Data.SqlDbType.NVarChar, 0, "ReportDirectExportType"), New System.Data.SqlClient.SqlParameter("@NotifyEmail", System.Data.SqlDbType.NVarChar, 0, "NotifyEmail"), New System.Data.SqlClient.SqlParameter("@Internal", System.Data.SqlDbType.Bit, 1, "Internal"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@SQl", System.Data.SqlDbType.NVarChar, 0, "SQl"), New System.Data.SqlClient.SqlParameter("@SQLDirectExportType", System.Data.SqlDbType.NVarChar, 0, "SQLDirectExportType"), New System.Data.SqlClient.SqlParameter("@RoleID", System.Data.SqlDbType.Int, 4, "RoleID"), New System.Data.SqlClient.SqlParameter("@Original_ContentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContentID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ContentID", System.Data.SqlDbType.Int, 4, "ContentID")})
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM WebContent WHERE (ContentID = @Original_ContentID)"
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ContentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContentID", System.Data.DataRowVersion.Original, Nothing)})
        Me.SqlSelectCommand3.Connection = Me.SqlConnection2
        Me.daWebContentAffCodes.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection2)
        Me.SqlSelectCommand4.Connection = Me.SqlConnection2
        Me.daWebContentViews.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection2)
        Me.SqlSelectCommand5.Connection = Me.SqlConnection2
        Me.SqlInsertCommand2.Connection = Me.SqlConnection2
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection2
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection2
        Me.daWebContentReportParameters.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection2)
        '
        ' the interest types that the content's anonymous web interests pick from (filled by name into Tables(0))
        '
        Me.DataColumn5.ColumnName = "InterestType"
        Me.DataTable2.TableName = "AnnonymousWebInterestType"
        Me.DataTable2.Columns.Add(Me.DataColumn5)
        Me.dsWebContentAnnonymousWebInterestTypesDropDown.DataSetName = "NewDataSet"
        Me.dsWebContentAnnonymousWebInterestTypesDropDown.Tables.Add(Me.DataTable2)
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.ddUserRole.Name = "ddUserRole"
        pnlLayout.Controls.Add(Me.ddUserRole)
        Me.dgContentViews.Name = "dgContentViews"
        ' the content's views, as the code fills them and reads the grid's rows
        Me.dgContentViews.DataSource = Me.DsWebContentViews1
        Me.dgContentViews.DataMember = "WebContentViews"
        pnlLayout.Controls.Add(Me.dgContentViews)
        Me.dgReportParameters.Name = "dgReportParameters"
        ' the report's parameters, as the code fills them and reads the grid's rows
        Me.dgReportParameters.DataSource = Me.DsWebContentReportParameters1
        Me.dgReportParameters.DataMember = "WebContentReportParameters"
        pnlLayout.Controls.Add(Me.dgReportParameters)
        Me.dgDataExport.Name = "dgDataExport"
        ' the data export's parameters, as the code fills them and reads the grid's rows
        Me.dgDataExport.DataSource = Me.DsWebContentDataExportParameters1
        Me.dgDataExport.DataMember = "WebContentDataExportParameters"
        pnlLayout.Controls.Add(Me.dgDataExport)
        Me.dgAnnonymousWebInterestTypes.Name = "dgAnnonymousWebInterestTypes"
        pnlLayout.Controls.Add(Me.dgAnnonymousWebInterestTypes)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.txtContentTitle.Name = "txtContentTitle"
        pnlLayout.Controls.Add(Me.txtContentTitle)
        Me.txtContentDescr.Name = "txtContentDescr"
        pnlLayout.Controls.Add(Me.txtContentDescr)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.chkExpires.Name = "chkExpires"
        pnlLayout.Controls.Add(Me.chkExpires)
        Me.dteDateExpires.Name = "dteDateExpires"
        pnlLayout.Controls.Add(Me.dteDateExpires)
        Me.chkRestrictForMembersOnly.Name = "chkRestrictForMembersOnly"
        pnlLayout.Controls.Add(Me.chkRestrictForMembersOnly)
        Me.chkRestrictForAffiliations.Name = "chkRestrictForAffiliations"
        pnlLayout.Controls.Add(Me.chkRestrictForAffiliations)
        Me.txtMenuText.Name = "txtMenuText"
        pnlLayout.Controls.Add(Me.txtMenuText)
        Me.txtPageTitle.Name = "txtPageTitle"
        pnlLayout.Controls.Add(Me.txtPageTitle)
        Me.ddContentFormat.Name = "ddContentFormat"
        pnlLayout.Controls.Add(Me.ddContentFormat)
        Me.ddContentType.Name = "ddContentType"
        ' the content types and users the Load fills; their SelectedIndexChanged writes SelectedValue to the content row
        Me.ddContentType.DataSource = Me.DsWebContentType1.Tables("WebContentType")
        Me.ddContentType.DisplayMember = "ContentType"
        Me.ddContentType.ValueMember = "ContentTypeID"
        pnlLayout.Controls.Add(Me.ddContentType)
        Me.ddReferralType.Name = "ddReferralType"
        pnlLayout.Controls.Add(Me.ddReferralType)
        Me.ReferralTypeLabel.Name = "ReferralTypeLabel"
        pnlLayout.Controls.Add(Me.ReferralTypeLabel)
        Me.lblProfileName.Name = "lblProfileName"
        pnlLayout.Controls.Add(Me.lblProfileName)
        Me.txtHTML.Name = "txtHTML"
        pnlLayout.Controls.Add(Me.txtHTML)
        Me.txtMetaDescr.Name = "txtMetaDescr"
        pnlLayout.Controls.Add(Me.txtMetaDescr)
        Me.txtMetaKeywords.Name = "txtMetaKeywords"
        pnlLayout.Controls.Add(Me.txtMetaKeywords)
        Me.cmdFileLookUp.Name = "cmdFileLookUp"
        pnlLayout.Controls.Add(Me.cmdFileLookUp)
        Me.txtFileType.Name = "txtFileType"
        pnlLayout.Controls.Add(Me.txtFileType)
        Me.grpHTML.Name = "grpHTML"
        pnlLayout.Controls.Add(Me.grpHTML)
        Me.grpFile.Name = "grpFile"
        pnlLayout.Controls.Add(Me.grpFile)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.txtProfileLookUpReturnTextBox.Name = "txtProfileLookUpReturnTextBox"
        pnlLayout.Controls.Add(Me.txtProfileLookUpReturnTextBox)
        Me.grpAccessProperties.Name = "grpAccessProperties"
        pnlLayout.Controls.Add(Me.grpAccessProperties)
        Me.ddAffCodes.Name = "ddAffCodes"
        pnlLayout.Controls.Add(Me.ddAffCodes)
        Me.cmdAdd.Name = "cmdAdd"
        pnlLayout.Controls.Add(Me.cmdAdd)
        Me.ddNavigator.Name = "ddNavigator"
        pnlLayout.Controls.Add(Me.ddNavigator)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.txtContentID.Name = "txtContentID"
        pnlLayout.Controls.Add(Me.txtContentID)
        Me.LinkLabel1.Name = "LinkLabel1"
        pnlLayout.Controls.Add(Me.LinkLabel1)
        Me.grpAffiliations.Name = "grpAffiliations"
        pnlLayout.Controls.Add(Me.grpAffiliations)
        Me.dteContentDate.Name = "dteContentDate"
        pnlLayout.Controls.Add(Me.dteContentDate)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.txtrestrictedAccessMessage.Name = "txtrestrictedAccessMessage"
        pnlLayout.Controls.Add(Me.txtrestrictedAccessMessage)
        Me.chkShowRestrictedAsTeaser.Name = "chkShowRestrictedAsTeaser"
        pnlLayout.Controls.Add(Me.chkShowRestrictedAsTeaser)
        Me.dgAffCodes.Name = "dgAffCodes"
        ' the content's affiliation codes, as the code fills them and reads the grid's rows
        Me.dgAffCodes.DataSource = Me.DsWebContentAffCodes1
        Me.dgAffCodes.DataMember = "WebContentAffCodes"
        pnlLayout.Controls.Add(Me.dgAffCodes)
        Me.lnkOpenFile.Name = "lnkOpenFile"
        pnlLayout.Controls.Add(Me.lnkOpenFile)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.chkApproved.Name = "chkApproved"
        pnlLayout.Controls.Add(Me.chkApproved)
        Me.ddApprovedBy.Name = "ddApprovedBy"
        Me.ddApprovedBy.DataSource = Me.DsUserPickList1.Tables("Users")
        Me.ddApprovedBy.DisplayMember = "Username"
        Me.ddApprovedBy.ValueMember = "UserNum"
        pnlLayout.Controls.Add(Me.ddApprovedBy)
        Me.dteApprovedDate.Name = "dteApprovedDate"
        pnlLayout.Controls.Add(Me.dteApprovedDate)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtNotifyEmail.Name = "txtNotifyEmail"
        pnlLayout.Controls.Add(Me.txtNotifyEmail)
        Me.grpReportFile.Name = "grpReportFile"
        pnlLayout.Controls.Add(Me.grpReportFile)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.ddReportDirectExportType.Name = "ddReportDirectExportType"
        pnlLayout.Controls.Add(Me.ddReportDirectExportType)
        Me.chkReportDirectExport.Name = "chkReportDirectExport"
        pnlLayout.Controls.Add(Me.chkReportDirectExport)
        Me.TabControl2.Name = "TabControl2"
        pnlLayout.Controls.Add(Me.TabControl2)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.cmdAcceptReportParameters.Name = "cmdAcceptReportParameters"
        pnlLayout.Controls.Add(Me.cmdAcceptReportParameters)
        Me.lblLoadingReportParameters.Name = "lblLoadingReportParameters"
        pnlLayout.Controls.Add(Me.lblLoadingReportParameters)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.lblLoadParameters.Name = "lblLoadParameters"
        pnlLayout.Controls.Add(Me.lblLoadParameters)
        Me.lnkHTMLEditor.Name = "lnkHTMLEditor"
        pnlLayout.Controls.Add(Me.lnkHTMLEditor)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.txtURL.Name = "txtURL"
        pnlLayout.Controls.Add(Me.txtURL)
        Me.ddDatExportType.Name = "ddDatExportType"
        pnlLayout.Controls.Add(Me.ddDatExportType)
        Me.grpDataExport.Name = "grpDataExport"
        pnlLayout.Controls.Add(Me.grpDataExport)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.txtSQL.Name = "txtSQL"
        pnlLayout.Controls.Add(Me.txtSQL)
        Me.dteStartDate.Name = "dteStartDate"
        pnlLayout.Controls.Add(Me.dteStartDate)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.chkInternal.Name = "chkInternal"
        pnlLayout.Controls.Add(Me.chkInternal)
        Me.grpAnnonymousWebInterests.Name = "grpAnnonymousWebInterests"
        pnlLayout.Controls.Add(Me.grpAnnonymousWebInterests)
        Me.cmdAddAnnonWebInterest.Name = "cmdAddAnnonWebInterest"
        pnlLayout.Controls.Add(Me.cmdAddAnnonWebInterest)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.ddAnnonymousWebInterestType.Name = "ddAnnonymousWebInterestType"
        ' the interest types the Load fills (InterestType, InterestTypeID); adding one saves SelectedValue, the type's ID
        Me.DataTable2.Columns.Add("InterestTypeID", GetType(Integer))
        Me.ddAnnonymousWebInterestType.DataSource = Me.DataTable2
        Me.ddAnnonymousWebInterestType.DisplayMember = "InterestType"
        Me.ddAnnonymousWebInterestType.ValueMember = "InterestTypeID"
        pnlLayout.Controls.Add(Me.ddAnnonymousWebInterestType)
        Me.TabPage12.Name = "TabPage12"
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage8.Name = "TabPage8"
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabPage10.Name = "TabPage10"
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabPage11.Name = "TabPage11"
        Me.TabControl1.Controls.Add(Me.TabPage11)
        '
        ' the content rows that GetWebContent fills and the save (bsWebContent.EndEdit, daWebContent.Update) writes back:
        ' the navigator moves through them, and each box shows and edits its column of the current row
        '
        Me.bsWebContent.DataSource = Me.DsWebContent1
        Me.bsWebContent.DataMember = "WebContent"
        Me.ddNavigator.DataSource = Me.bsWebContent
        Me.ddNavigator.DisplayMember = "ContentTitle"
        Me.ddNavigator.ValueMember = "ContentID"
        Me.ddContentFormat.Items.AddRange(New Object() {"HTML", "Report", "Document", "Media", "RSS", "Image", "Export"})
        Me.txtContentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ContentID", True))
        Me.txtContentTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ContentTitle", True))
        Me.txtContentDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ContentDescr", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ProfileID", True))
        Me.chkExpires.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "Expires", True))
        Me.dteDateExpires.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsWebContent, "DateExpires", True))
        Me.chkRestrictForMembersOnly.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "RestrictForMembersOnly", True))
        Me.chkRestrictForAffiliations.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "RestrictForAffiliations", True))
        Me.txtMenuText.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "MenuText", True))
        Me.txtPageTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "PageTitle", True))
        Me.ddContentFormat.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ContentFormat", True))
        Me.ddContentType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsWebContent, "ContentTypeID", True))
        Me.ddReferralType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ReferralType", True))
        Me.txtHTML.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "HTML", True))
        Me.txtMetaDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "MetaDescription", True))
        Me.txtMetaKeywords.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "MetaKeywords", True))
        Me.txtFileType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "FileType", True))
        Me.dteContentDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsWebContent, "ContentDate", True))
        Me.txtrestrictedAccessMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "RestrictedMessage", True))
        Me.chkShowRestrictedAsTeaser.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "ShowRestrictedAsTeaser", True))
        Me.chkApproved.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "Approved", True))
        Me.ddApprovedBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsWebContent, "ApprovedBy", True))
        Me.dteApprovedDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsWebContent, "ApprovedDate", True))
        Me.txtNotifyEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "NotifyEmail", True))
        Me.chkReportDirectExport.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "ReportDirectExport", True))
        Me.ddReportDirectExportType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "ReportDirectExportType", True))
        Me.txtSQL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "SQl", True))
        Me.ddDatExportType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebContent, "SQLDirectExportType", True))
        Me.dteStartDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsWebContent, "StartDate", True))
        Me.chkInternal.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebContent, "Internal", True))
        Me.ddUserRole.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsWebContent, "RoleID", True))
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmWebContentMain"
    End Sub

End Class
