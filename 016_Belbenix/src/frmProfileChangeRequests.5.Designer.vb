Partial Class frmProfileChangeRequests
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfileChangeRequests))
        Me.dgProfileHT = New Xceed.Grid.GridControl()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colProfileHTID = New Xceed.Grid.DataBoundColumn()
        Me.colActionCode = New Xceed.Grid.DataBoundColumn()
        Me.colResultCode = New Xceed.Grid.DataBoundColumn()
        Me.colDateSubmitted = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix = New Xceed.Grid.DataBoundColumn()
        Me.colFirstName = New Xceed.Grid.DataBoundColumn()
        Me.colMI = New Xceed.Grid.DataBoundColumn()
        Me.colLastName = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCounty = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.colExt = New Xceed.Grid.DataBoundColumn()
        Me.colHomePhone = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneDefault = New Xceed.Grid.DataBoundColumn()
        Me.colFax = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colWebsite = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesFT = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesPT = New Xceed.Grid.DataBoundColumn()
        Me.colPreferedContact = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colChangedByEmail = New Xceed.Grid.DataBoundColumn()
        Me.colChangedByPhone = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colRelationID = New Xceed.Grid.DataBoundColumn()
        Me.colReceivesCommunication = New Xceed.Grid.DataBoundColumn()
        Me.colMainContact = New Xceed.Grid.DataBoundColumn()
        Me.colRelationChange = New Xceed.Grid.DataBoundColumn()
        Me.colInvRelationType = New Xceed.Grid.DataBoundColumn()
        Me.colInvRelationTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colRelProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colInheritAddressFrom = New Xceed.Grid.DataBoundColumn()
        Me.colSourceCode = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileHTID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ActionCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResultCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateSubmitted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FirstName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MI = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LastName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1County = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Country = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HomePhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PhoneDefault = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Fax = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Website = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesFT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesPT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferedContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedByEmail = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedByPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RelationID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReceivesCommunication = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MainContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RelationChange = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvRelationType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvRelationTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RelProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InheritAddressFrom = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SourceCode = New Xceed.Grid.DataCell()
        Me.DsProfileChangeRequests1 = New Belbenix.dsProfileChangeRequests()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileHTID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ActionCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResultCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateSubmitted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FirstName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MI = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LastName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1County = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Country = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HomePhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PhoneDefault = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Fax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Website = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesFT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesPT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferedContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedByEmail = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedByPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RelationID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReceivesCommunication = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MainContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RelationChange = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvRelationType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvRelationTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RelProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InheritAddressFrom = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SourceCode = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.daProfileChangeRequests = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.ddRelationType = New System.Windows.Forms.ComboBox()
        Me.DsRelationTypes1 = New Belbenix.dsRelationTypes()
        Me.daRelationType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkAllRequests = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkIncludeProcessedRequests = New System.Windows.Forms.CheckBox()
        CType(Me.dgProfileHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileChangeRequests1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRelationTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgProfileHT
        '
        Me.dgProfileHT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProfileHT.Columns.Add(Me.colDescr)
        Me.dgProfileHT.Columns.Add(Me.colProfileHTID)
        Me.dgProfileHT.Columns.Add(Me.colActionCode)
        Me.dgProfileHT.Columns.Add(Me.colResultCode)
        Me.dgProfileHT.Columns.Add(Me.colDateSubmitted)
        Me.dgProfileHT.Columns.Add(Me.colProfileID)
        Me.dgProfileHT.Columns.Add(Me.colOrgName)
        Me.dgProfileHT.Columns.Add(Me.colPrefix)
        Me.dgProfileHT.Columns.Add(Me.colFirstName)
        Me.dgProfileHT.Columns.Add(Me.colMI)
        Me.dgProfileHT.Columns.Add(Me.colLastName)
        Me.dgProfileHT.Columns.Add(Me.colSuffix)
        Me.dgProfileHT.Columns.Add(Me.colReportName)
        Me.dgProfileHT.Columns.Add(Me.colAddress1)
        Me.dgProfileHT.Columns.Add(Me.colAddress2)
        Me.dgProfileHT.Columns.Add(Me.colCity)
        Me.dgProfileHT.Columns.Add(Me.colState)
        Me.dgProfileHT.Columns.Add(Me.colZip)
        Me.dgProfileHT.Columns.Add(Me.colZipExt)
        Me.dgProfileHT.Columns.Add(Me.colCounty)
        Me.dgProfileHT.Columns.Add(Me.colCountry)
        Me.dgProfileHT.Columns.Add(Me.colWorkPhone)
        Me.dgProfileHT.Columns.Add(Me.colExt)
        Me.dgProfileHT.Columns.Add(Me.colHomePhone)
        Me.dgProfileHT.Columns.Add(Me.colPhoneDefault)
        Me.dgProfileHT.Columns.Add(Me.colFax)
        Me.dgProfileHT.Columns.Add(Me.colEmail)
        Me.dgProfileHT.Columns.Add(Me.colWebsite)
        Me.dgProfileHT.Columns.Add(Me.colEmployeesFT)
        Me.dgProfileHT.Columns.Add(Me.colEmployeesPT)
        Me.dgProfileHT.Columns.Add(Me.colPreferedContact)
        Me.dgProfileHT.Columns.Add(Me.colDateCreated)
        Me.dgProfileHT.Columns.Add(Me.colDateChanged)
        Me.dgProfileHT.Columns.Add(Me.colChangedBy)
        Me.dgProfileHT.Columns.Add(Me.colChangedByEmail)
        Me.dgProfileHT.Columns.Add(Me.colChangedByPhone)
        Me.dgProfileHT.Columns.Add(Me.colNotes)
        Me.dgProfileHT.Columns.Add(Me.colTitle)
        Me.dgProfileHT.Columns.Add(Me.colRelationID)
        Me.dgProfileHT.Columns.Add(Me.colReceivesCommunication)
        Me.dgProfileHT.Columns.Add(Me.colMainContact)
        Me.dgProfileHT.Columns.Add(Me.colRelationChange)
        Me.dgProfileHT.Columns.Add(Me.colInvRelationType)
        Me.dgProfileHT.Columns.Add(Me.colInvRelationTypeID)
        Me.dgProfileHT.Columns.Add(Me.colRelProfileID)
        Me.dgProfileHT.Columns.Add(Me.colInheritAddressFrom)
        Me.dgProfileHT.Columns.Add(Me.colSourceCode)
        Me.dgProfileHT.ContextMenu = Me.ContextMenu1
        Me.dgProfileHT.DataMember = "ProfileHT"
        Me.dgProfileHT.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProfileHT.DataSource = Me.DsProfileChangeRequests1
        Me.dgProfileHT.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgProfileHT.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProfileHT.Location = New System.Drawing.Point(8, 222)
        Me.dgProfileHT.Name = "dgProfileHT"
        Me.dgProfileHT.SingleClickEdit = True
        Me.dgProfileHT.Size = New System.Drawing.Size(736, 290)
        Me.dgProfileHT.TabIndex = 0
        '
        'colDescr
        '
        Me.colDescr.ReadOnly = True
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 144
        Me.colDescr.Initialize("Descr")
        '
        'colProfileHTID
        '
        Me.colProfileHTID.ReadOnly = True
        Me.colProfileHTID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileHTID.Title = "ProfileHTID"
        Me.colProfileHTID.VisibleIndex = 10
        Me.colProfileHTID.Initialize("ProfileHTID")
        '
        'colActionCode
        '
        Me.colActionCode.ReadOnly = True
        Me.colActionCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.colActionCode.Title = "Action Code"
        Me.colActionCode.VisibleIndex = 0
        Me.colActionCode.Width = 50
        Me.colActionCode.Initialize("ActionCode")
        '
        'colResultCode
        '
        Me.colResultCode.ReadOnly = True
        Me.colResultCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.colResultCode.Title = "Result Code"
        Me.colResultCode.VisibleIndex = 1
        Me.colResultCode.Initialize("ResultCode")
        '
        'colDateSubmitted
        '
        Me.colDateSubmitted.FormatSpecifier = "d"
        Me.colDateSubmitted.ReadOnly = True
        Me.colDateSubmitted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateSubmitted.Title = "Date Submitted"
        Me.colDateSubmitted.VisibleIndex = 6
        Me.colDateSubmitted.Width = 128
        Me.colDateSubmitted.Initialize("DateSubmitted")
        '
        'colProfileID
        '
        Me.colProfileID.ReadOnly = True
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 11
        Me.colProfileID.Initialize("ProfileID")
        '
        'colOrgName
        '
        Me.colOrgName.ReadOnly = True
        Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgName.Title = "OrgName"
        Me.colOrgName.VisibleIndex = 12
        Me.colOrgName.Width = 302
        Me.colOrgName.Initialize("OrgName")
        '
        'colPrefix
        '
        Me.colPrefix.ReadOnly = True
        Me.colPrefix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPrefix.Title = "Prefix"
        Me.colPrefix.VisibleIndex = 13
        Me.colPrefix.Initialize("Prefix")
        '
        'colFirstName
        '
        Me.colFirstName.ReadOnly = True
        Me.colFirstName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFirstName.Title = "FirstName"
        Me.colFirstName.VisibleIndex = 14
        Me.colFirstName.Width = 200
        Me.colFirstName.Initialize("FirstName")
        '
        'colMI
        '
        Me.colMI.ReadOnly = True
        Me.colMI.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMI.Title = "MI"
        Me.colMI.VisibleIndex = 15
        Me.colMI.Initialize("MI")
        '
        'colLastName
        '
        Me.colLastName.ReadOnly = True
        Me.colLastName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLastName.Title = "LastName"
        Me.colLastName.VisibleIndex = 16
        Me.colLastName.Width = 201
        Me.colLastName.Initialize("LastName")
        '
        'colSuffix
        '
        Me.colSuffix.ReadOnly = True
        Me.colSuffix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSuffix.Title = "Suffix"
        Me.colSuffix.VisibleIndex = 17
        Me.colSuffix.Initialize("Suffix")
        '
        'colReportName
        '
        Me.colReportName.ReadOnly = True
        Me.colReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReportName.Title = "Report Name"
        Me.colReportName.VisibleIndex = 5
        Me.colReportName.Width = 256
        Me.colReportName.Initialize("ReportName")
        '
        'colAddress1
        '
        Me.colAddress1.ReadOnly = True
        Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 18
        Me.colAddress1.Width = 308
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.ReadOnly = True
        Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 19
        Me.colAddress2.Width = 287
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.ReadOnly = True
        Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 20
        Me.colCity.Width = 200
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.ReadOnly = True
        Me.colState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 21
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.ReadOnly = True
        Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 22
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.ReadOnly = True
        Me.colZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 23
        Me.colZipExt.Initialize("ZipExt")
        '
        'colCounty
        '
        Me.colCounty.ReadOnly = True
        Me.colCounty.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCounty.Title = "County"
        Me.colCounty.VisibleIndex = 24
        Me.colCounty.Width = 201
        Me.colCounty.Initialize("County")
        '
        'colCountry
        '
        Me.colCountry.ReadOnly = True
        Me.colCountry.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 25
        Me.colCountry.Width = 200
        Me.colCountry.Initialize("Country")
        '
        'colWorkPhone
        '
        Me.colWorkPhone.ReadOnly = True
        Me.colWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWorkPhone.Title = "Work Phone"
        Me.colWorkPhone.VisibleIndex = 26
        Me.colWorkPhone.Width = 202
        Me.colWorkPhone.Initialize("WorkPhone")
        '
        'colExt
        '
        Me.colExt.ReadOnly = True
        Me.colExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExt.Title = "Ext"
        Me.colExt.VisibleIndex = 27
        Me.colExt.Initialize("Ext")
        '
        'colHomePhone
        '
        Me.colHomePhone.ReadOnly = True
        Me.colHomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHomePhone.Title = "Home Phone"
        Me.colHomePhone.VisibleIndex = 28
        Me.colHomePhone.Width = 198
        Me.colHomePhone.Initialize("HomePhone")
        '
        'colPhoneDefault
        '
        Me.colPhoneDefault.ReadOnly = True
        Me.colPhoneDefault.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhoneDefault.Title = "Phone Default"
        Me.colPhoneDefault.VisibleIndex = 29
        Me.colPhoneDefault.Width = 161
        Me.colPhoneDefault.Initialize("PhoneDefault")
        '
        'colFax
        '
        Me.colFax.ReadOnly = True
        Me.colFax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFax.Title = "Fax"
        Me.colFax.VisibleIndex = 30
        Me.colFax.Width = 198
        Me.colFax.Initialize("Fax")
        '
        'colEmail
        '
        Me.colEmail.ReadOnly = True
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 31
        Me.colEmail.Width = 303
        Me.colEmail.Initialize("Email")
        '
        'colWebsite
        '
        Me.colWebsite.ReadOnly = True
        Me.colWebsite.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWebsite.Title = "Website"
        Me.colWebsite.VisibleIndex = 32
        Me.colWebsite.Width = 304
        Me.colWebsite.Initialize("Website")
        '
        'colEmployeesFT
        '
        Me.colEmployeesFT.ReadOnly = True
        Me.colEmployeesFT.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployeesFT.Title = "Employees FT"
        Me.colEmployeesFT.VisibleIndex = 33
        Me.colEmployeesFT.Initialize("EmployeesFT")
        '
        'colEmployeesPT
        '
        Me.colEmployeesPT.ReadOnly = True
        Me.colEmployeesPT.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployeesPT.Title = "Employees PT"
        Me.colEmployeesPT.VisibleIndex = 34
        Me.colEmployeesPT.Initialize("EmployeesPT")
        '
        'colPreferedContact
        '
        Me.colPreferedContact.ReadOnly = True
        Me.colPreferedContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferedContact.Title = "Prefered Method Of Contact"
        Me.colPreferedContact.VisibleIndex = 35
        Me.colPreferedContact.Width = 117
        Me.colPreferedContact.Initialize("PreferedContact")
        '
        'colDateCreated
        '
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 36
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.ReadOnly = True
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 37
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.ReadOnly = True
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 7
        Me.colChangedBy.Width = 141
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colChangedByEmail
        '
        Me.colChangedByEmail.ReadOnly = True
        Me.colChangedByEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedByEmail.Title = "Changed By Email"
        Me.colChangedByEmail.VisibleIndex = 9
        Me.colChangedByEmail.Width = 199
        Me.colChangedByEmail.Initialize("ChangedByEmail")
        '
        'colChangedByPhone
        '
        Me.colChangedByPhone.ReadOnly = True
        Me.colChangedByPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedByPhone.Title = "Changed By Phone"
        Me.colChangedByPhone.VisibleIndex = 8
        Me.colChangedByPhone.Width = 137
        Me.colChangedByPhone.Initialize("ChangedByPhone")
        '
        'colNotes
        '
        Me.colNotes.ReadOnly = True
        Me.colNotes.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 44
        Me.colNotes.Width = 577
        Me.colNotes.Initialize("Notes")
        '
        'colTitle
        '
        Me.colTitle.ReadOnly = True
        Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 38
        Me.colTitle.Width = 173
        Me.colTitle.Initialize("Title")
        '
        'colRelationID
        '
        Me.colRelationID.ReadOnly = True
        Me.colRelationID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationID.Title = "RelationID"
        Me.colRelationID.Visible = False
        Me.colRelationID.VisibleIndex = 42
        Me.colRelationID.Initialize("RelationID")
        '
        'colReceivesCommunication
        '
        Me.colReceivesCommunication.ReadOnly = True
        Me.colReceivesCommunication.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReceivesCommunication.Title = "Receives Communication"
        Me.colReceivesCommunication.VisibleIndex = 39
        Me.colReceivesCommunication.Width = 108
        Me.colReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'colMainContact
        '
        Me.colMainContact.ReadOnly = True
        Me.colMainContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContact.Title = "Main Contact"
        Me.colMainContact.VisibleIndex = 40
        Me.colMainContact.Width = 65
        Me.colMainContact.Initialize("MainContact")
        '
        'colRelationChange
        '
        Me.colRelationChange.ReadOnly = True
        Me.colRelationChange.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelationChange.Title = "Relation Change"
        Me.colRelationChange.VisibleIndex = 3
        Me.colRelationChange.Width = 81
        Me.colRelationChange.Initialize("RelationChange")
        '
        'colInvRelationType
        '
        Me.colInvRelationType.ReadOnly = True
        Me.colInvRelationType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvRelationType.Title = "Relation Type"
        Me.colInvRelationType.VisibleIndex = 41
        Me.colInvRelationType.Width = 205
        Me.colInvRelationType.Initialize("InvRelationType")
        '
        'colInvRelationTypeID
        '
        Me.colInvRelationTypeID.ReadOnly = True
        Me.colInvRelationTypeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvRelationTypeID.Title = "Relation Type ID"
        Me.colInvRelationTypeID.Visible = False
        Me.colInvRelationTypeID.VisibleIndex = 43
        Me.colInvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'colRelProfileID
        '
        Me.colRelProfileID.ReadOnly = True
        Me.colRelProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelProfileID.Title = "RelProfileID"
        Me.colRelProfileID.Visible = False
        Me.colRelProfileID.VisibleIndex = 45
        Me.colRelProfileID.Initialize("RelProfileID")
        '
        'colInheritAddressFrom
        '
        Me.colInheritAddressFrom.ReadOnly = True
        Me.colInheritAddressFrom.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInheritAddressFrom.Title = "InheritAddressFrom"
        Me.colInheritAddressFrom.Visible = False
        Me.colInheritAddressFrom.VisibleIndex = 46
        Me.colInheritAddressFrom.Initialize("InheritAddressFrom")
        '
        'colSourceCode
        '
        Me.colSourceCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSourceCode.Title = "Source Code"
        Me.colSourceCode.VisibleIndex = 2
        Me.colSourceCode.Width = 123
        Me.colSourceCode.Initialize("SourceCode")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "Approve Selected Change Requests"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Deny Selected Change Requests"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileHTID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ActionCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ResultCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateSubmitted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Prefix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FirstName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MI)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LastName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Suffix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1County)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Country)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Ext)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HomePhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PhoneDefault)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Fax)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Website)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesFT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesPT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferedContact)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedByEmail)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedByPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RelationID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReceivesCommunication)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MainContact)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RelationChange)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvRelationType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvRelationTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RelProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InheritAddressFrom)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SourceCode)
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1ProfileHTID
        '
        Me.celldataRowTemplate1ProfileHTID.Initialize("ProfileHTID")
        '
        'celldataRowTemplate1ActionCode
        '
        Me.celldataRowTemplate1ActionCode.Initialize("ActionCode")
        '
        'celldataRowTemplate1ResultCode
        '
        Me.celldataRowTemplate1ResultCode.Initialize("ResultCode")
        '
        'celldataRowTemplate1DateSubmitted
        '
        Me.celldataRowTemplate1DateSubmitted.Initialize("DateSubmitted")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1OrgName
        '
        Me.celldataRowTemplate1OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate1Prefix
        '
        Me.celldataRowTemplate1Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate1FirstName
        '
        Me.celldataRowTemplate1FirstName.Initialize("FirstName")
        '
        'celldataRowTemplate1MI
        '
        Me.celldataRowTemplate1MI.Initialize("MI")
        '
        'celldataRowTemplate1LastName
        '
        Me.celldataRowTemplate1LastName.Initialize("LastName")
        '
        'celldataRowTemplate1Suffix
        '
        Me.celldataRowTemplate1Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1Address1
        '
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        '
        'celldataRowTemplate1Address2
        '
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        '
        'celldataRowTemplate1City
        '
        Me.celldataRowTemplate1City.Initialize("City")
        '
        'celldataRowTemplate1State
        '
        Me.celldataRowTemplate1State.Initialize("State")
        '
        'celldataRowTemplate1Zip
        '
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        '
        'celldataRowTemplate1ZipExt
        '
        Me.celldataRowTemplate1ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate1County
        '
        Me.celldataRowTemplate1County.Initialize("County")
        '
        'celldataRowTemplate1Country
        '
        Me.celldataRowTemplate1Country.Initialize("Country")
        '
        'celldataRowTemplate1WorkPhone
        '
        Me.celldataRowTemplate1WorkPhone.Initialize("WorkPhone")
        '
        'celldataRowTemplate1Ext
        '
        Me.celldataRowTemplate1Ext.Initialize("Ext")
        '
        'celldataRowTemplate1HomePhone
        '
        Me.celldataRowTemplate1HomePhone.Initialize("HomePhone")
        '
        'celldataRowTemplate1PhoneDefault
        '
        Me.celldataRowTemplate1PhoneDefault.Initialize("PhoneDefault")
        '
        'celldataRowTemplate1Fax
        '
        Me.celldataRowTemplate1Fax.Initialize("Fax")
        '
        'celldataRowTemplate1Email
        '
        Me.celldataRowTemplate1Email.Initialize("Email")
        '
        'celldataRowTemplate1Website
        '
        Me.celldataRowTemplate1Website.Initialize("Website")
        '
        'celldataRowTemplate1EmployeesFT
        '
        Me.celldataRowTemplate1EmployeesFT.Initialize("EmployeesFT")
        '
        'celldataRowTemplate1EmployeesPT
        '
        Me.celldataRowTemplate1EmployeesPT.Initialize("EmployeesPT")
        '
        'celldataRowTemplate1PreferedContact
        '
        Me.celldataRowTemplate1PreferedContact.Initialize("PreferedContact")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1ChangedByEmail
        '
        Me.celldataRowTemplate1ChangedByEmail.Initialize("ChangedByEmail")
        '
        'celldataRowTemplate1ChangedByPhone
        '
        Me.celldataRowTemplate1ChangedByPhone.Initialize("ChangedByPhone")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1RelationID
        '
        Me.celldataRowTemplate1RelationID.Initialize("RelationID")
        '
        'celldataRowTemplate1ReceivesCommunication
        '
        Me.celldataRowTemplate1ReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'celldataRowTemplate1MainContact
        '
        Me.celldataRowTemplate1MainContact.Initialize("MainContact")
        '
        'celldataRowTemplate1RelationChange
        '
        Me.celldataRowTemplate1RelationChange.Initialize("RelationChange")
        '
        'celldataRowTemplate1InvRelationType
        '
        Me.celldataRowTemplate1InvRelationType.Initialize("InvRelationType")
        '
        'celldataRowTemplate1InvRelationTypeID
        '
        Me.celldataRowTemplate1InvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'celldataRowTemplate1RelProfileID
        '
        Me.celldataRowTemplate1RelProfileID.Initialize("RelProfileID")
        '
        'celldataRowTemplate1InheritAddressFrom
        '
        Me.celldataRowTemplate1InheritAddressFrom.Initialize("InheritAddressFrom")
        '
        'celldataRowTemplate1SourceCode
        '
        Me.celldataRowTemplate1SourceCode.Initialize("SourceCode")
        '
        'DsProfileChangeRequests1
        '
        Me.DsProfileChangeRequests1.DataSetName = "dsProfileChangeRequests"
        Me.DsProfileChangeRequests1.EnforceConstraints = False
        Me.DsProfileChangeRequests1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileChangeRequests1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileHTID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ActionCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ResultCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateSubmitted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Prefix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FirstName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MI)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LastName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Suffix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1County)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Country)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Ext)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HomePhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PhoneDefault)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Fax)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Website)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesFT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesPT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferedContact)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedByEmail)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedByPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RelationID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReceivesCommunication)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MainContact)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RelationChange)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvRelationType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvRelationTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RelProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InheritAddressFrom)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SourceCode)
        Me.ColumnManagerRow1.Height = 38
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1ProfileHTID
        '
        Me.cellColumnManagerRow1ProfileHTID.Initialize("ProfileHTID")
        '
        'cellColumnManagerRow1ActionCode
        '
        Me.cellColumnManagerRow1ActionCode.Initialize("ActionCode")
        '
        'cellColumnManagerRow1ResultCode
        '
        Me.cellColumnManagerRow1ResultCode.Initialize("ResultCode")
        '
        'cellColumnManagerRow1DateSubmitted
        '
        Me.cellColumnManagerRow1DateSubmitted.Initialize("DateSubmitted")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1OrgName
        '
        Me.cellColumnManagerRow1OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow1Prefix
        '
        Me.cellColumnManagerRow1Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow1FirstName
        '
        Me.cellColumnManagerRow1FirstName.Initialize("FirstName")
        '
        'cellColumnManagerRow1MI
        '
        Me.cellColumnManagerRow1MI.Initialize("MI")
        '
        'cellColumnManagerRow1LastName
        '
        Me.cellColumnManagerRow1LastName.Initialize("LastName")
        '
        'cellColumnManagerRow1Suffix
        '
        Me.cellColumnManagerRow1Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1Address1
        '
        Me.cellColumnManagerRow1Address1.Initialize("Address1")
        '
        'cellColumnManagerRow1Address2
        '
        Me.cellColumnManagerRow1Address2.Initialize("Address2")
        '
        'cellColumnManagerRow1City
        '
        Me.cellColumnManagerRow1City.Initialize("City")
        '
        'cellColumnManagerRow1State
        '
        Me.cellColumnManagerRow1State.Initialize("State")
        '
        'cellColumnManagerRow1Zip
        '
        Me.cellColumnManagerRow1Zip.Initialize("Zip")
        '
        'cellColumnManagerRow1ZipExt
        '
        Me.cellColumnManagerRow1ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow1County
        '
        Me.cellColumnManagerRow1County.Initialize("County")
        '
        'cellColumnManagerRow1Country
        '
        Me.cellColumnManagerRow1Country.Initialize("Country")
        '
        'cellColumnManagerRow1WorkPhone
        '
        Me.cellColumnManagerRow1WorkPhone.Initialize("WorkPhone")
        '
        'cellColumnManagerRow1Ext
        '
        Me.cellColumnManagerRow1Ext.Initialize("Ext")
        '
        'cellColumnManagerRow1HomePhone
        '
        Me.cellColumnManagerRow1HomePhone.Initialize("HomePhone")
        '
        'cellColumnManagerRow1PhoneDefault
        '
        Me.cellColumnManagerRow1PhoneDefault.Initialize("PhoneDefault")
        '
        'cellColumnManagerRow1Fax
        '
        Me.cellColumnManagerRow1Fax.Initialize("Fax")
        '
        'cellColumnManagerRow1Email
        '
        Me.cellColumnManagerRow1Email.Initialize("Email")
        '
        'cellColumnManagerRow1Website
        '
        Me.cellColumnManagerRow1Website.Initialize("Website")
        '
        'cellColumnManagerRow1EmployeesFT
        '
        Me.cellColumnManagerRow1EmployeesFT.Initialize("EmployeesFT")
        '
        'cellColumnManagerRow1EmployeesPT
        '
        Me.cellColumnManagerRow1EmployeesPT.Initialize("EmployeesPT")
        '
        'cellColumnManagerRow1PreferedContact
        '
        Me.cellColumnManagerRow1PreferedContact.Initialize("PreferedContact")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1ChangedByEmail
        '
        Me.cellColumnManagerRow1ChangedByEmail.Initialize("ChangedByEmail")
        '
        'cellColumnManagerRow1ChangedByPhone
        '
        Me.cellColumnManagerRow1ChangedByPhone.Initialize("ChangedByPhone")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1RelationID
        '
        Me.cellColumnManagerRow1RelationID.Initialize("RelationID")
        '
        'cellColumnManagerRow1ReceivesCommunication
        '
        Me.cellColumnManagerRow1ReceivesCommunication.Initialize("ReceivesCommunication")
        '
        'cellColumnManagerRow1MainContact
        '
        Me.cellColumnManagerRow1MainContact.Initialize("MainContact")
        '
        'cellColumnManagerRow1RelationChange
        '
        Me.cellColumnManagerRow1RelationChange.Initialize("RelationChange")
        '
        'cellColumnManagerRow1InvRelationType
        '
        Me.cellColumnManagerRow1InvRelationType.Initialize("InvRelationType")
        '
        'cellColumnManagerRow1InvRelationTypeID
        '
        Me.cellColumnManagerRow1InvRelationTypeID.Initialize("InvRelationTypeID")
        '
        'cellColumnManagerRow1RelProfileID
        '
        Me.cellColumnManagerRow1RelProfileID.Initialize("RelProfileID")
        '
        'cellColumnManagerRow1InheritAddressFrom
        '
        Me.cellColumnManagerRow1InheritAddressFrom.Initialize("InheritAddressFrom")
        '
        'cellColumnManagerRow1SourceCode
        '
        Me.cellColumnManagerRow1SourceCode.Initialize("SourceCode")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "PROFILE CHANGE REQUESTS"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(632, 86)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "Search"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 48)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(112, 22)
        Me.dteStartDate.TabIndex = 5
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(177, 48)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(112, 22)
        Me.dteEndDate.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "View Change Requests From:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(134, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To"
        '
        'daProfileChangeRequests
        '
        Me.daProfileChangeRequests.SelectCommand = Me.SqlSelectCommand1
        Me.daProfileChangeRequests.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProfileHT", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("ProfileHTID", "ProfileHTID"), New System.Data.Common.DataColumnMapping("ActionCode", "ActionCode"), New System.Data.Common.DataColumnMapping("SourceCode", "SourceCode"), New System.Data.Common.DataColumnMapping("ResultCode", "ResultCode"), New System.Data.Common.DataColumnMapping("DateSubmitted", "DateSubmitted"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("MI", "MI"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("PhoneDefault", "PhoneDefault"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Website", "Website"), New System.Data.Common.DataColumnMapping("EmployeesFT", "EmployeesFT"), New System.Data.Common.DataColumnMapping("EmployeesPT", "EmployeesPT"), New System.Data.Common.DataColumnMapping("PreferedContact", "PreferedContact"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("ChangedByEmail", "ChangedByEmail"), New System.Data.Common.DataColumnMapping("ChangedByPhone", "ChangedByPhone"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("RelationID", "RelationID"), New System.Data.Common.DataColumnMapping("RelProfileID", "RelProfileID"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType"), New System.Data.Common.DataColumnMapping("InvRelationTypeID", "InvRelationTypeID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("ReceivesCommunication", "ReceivesCommunication"), New System.Data.Common.DataColumnMapping("MainContact", "MainContact"), New System.Data.Common.DataColumnMapping("RelationChange", "RelationChange"), New System.Data.Common.DataColumnMapping("InheritAddressFrom", "InheritAddressFrom")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(720, 195)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 34
        '
        'ddRelationType
        '
        Me.ddRelationType.DataSource = Me.DsRelationTypes1
        Me.ddRelationType.DisplayMember = "RelationType.RelationType"
        Me.ddRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelationType.FormattingEnabled = True
        Me.ddRelationType.Location = New System.Drawing.Point(16, 48)
        Me.ddRelationType.Name = "ddRelationType"
        Me.ddRelationType.Size = New System.Drawing.Size(488, 22)
        Me.ddRelationType.TabIndex = 0
        Me.ddRelationType.ValueMember = "RelationType.RelationTypeId"
        '
        'DsRelationTypes1
        '
        Me.DsRelationTypes1.DataSetName = "dsRelationTypes"
        Me.DsRelationTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRelationTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daRelationType
        '
        Me.daRelationType.SelectCommand = Me.SqlSelectCommand2
        Me.daRelationType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RelationType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RelationTypeId", "RelationTypeId"), New System.Data.Common.DataColumnMapping("RelationType", "RelationType"), New System.Data.Common.DataColumnMapping("RelationDescr", "RelationDescr"), New System.Data.Common.DataColumnMapping("InvRelationTypeId", "InvRelationTypeId"), New System.Data.Common.DataColumnMapping("InvRelationType", "InvRelationType"), New System.Data.Common.DataColumnMapping("InvRelationDescr", "InvRelationDescr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("PrimaryRelation", "PrimaryRelation")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT RelationTypeId, RelationType, RelationDescr, InvRelationTypeId, InvRelatio" &
    "nType, InvRelationDescr, DateCreated, DateChanged, PrimaryRelation FROM Relation" &
    "Type"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ddRelationType)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(688, 80)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(656, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Profile Change Requests"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(176, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(504, 16)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = " (a result code of 'A' means the change requests have already been accepted)"
        '
        'chkAllRequests
        '
        Me.chkAllRequests.AutoSize = True
        Me.chkAllRequests.Location = New System.Drawing.Point(11, 91)
        Me.chkAllRequests.Name = "chkAllRequests"
        Me.chkAllRequests.Size = New System.Drawing.Size(271, 18)
        Me.chkAllRequests.TabIndex = 39
        Me.chkAllRequests.Text = "All open requests (ignores date range)"
        Me.chkAllRequests.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 14)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "OR"
        '
        'chkIncludeProcessedRequests
        '
        Me.chkIncludeProcessedRequests.AutoSize = True
        Me.chkIncludeProcessedRequests.Location = New System.Drawing.Point(311, 49)
        Me.chkIncludeProcessedRequests.Name = "chkIncludeProcessedRequests"
        Me.chkIncludeProcessedRequests.Size = New System.Drawing.Size(201, 18)
        Me.chkIncludeProcessedRequests.TabIndex = 41
        Me.chkIncludeProcessedRequests.Text = "Include processed requests"
        Me.chkIncludeProcessedRequests.UseVisualStyleBackColor = True
        '
        'frmProfileChangeRequests
        '
        Me.ClientSize = New System.Drawing.Size(752, 522)
        Me.Controls.Add(Me.chkIncludeProcessedRequests)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkAllRequests)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgProfileHT)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProfileChangeRequests"
        Me.Text = "Profile Change Requests"
        CType(Me.dgProfileHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileChangeRequests1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRelationTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
