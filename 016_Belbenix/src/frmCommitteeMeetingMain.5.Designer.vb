Partial Class frmCommitteeMeetingMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommitteeMeetingMain))
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.DsCommitteeMeetings1 = New Belbenix.dsCommitteeMeetings()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPurpose = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteMeetingDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblDash = New System.Windows.Forms.Label()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtMeetingTime = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtCommitteeID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtAgenda = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtMinutes = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgSelectAttendees = New Xceed.Grid.GridControl()
        Me.colCommitteeMemberID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colOrgProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName1 = New Xceed.Grid.DataBoundColumn()
        Me.colTitle1 = New Xceed.Grid.DataBoundColumn()
        Me.colActive = New Xceed.Grid.DataBoundColumn()
        Me.colMemberSince = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive1 = New Xceed.Grid.DataBoundColumn()
        Me.colTermExpires = New Xceed.Grid.DataBoundColumn()
        Me.colCustom1 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom2 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom3 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom4 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom5 = New Xceed.Grid.DataBoundColumn()
        Me.colSortName = New Xceed.Grid.DataBoundColumn()
        Me.colEmail1 = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone1 = New Xceed.Grid.DataBoundColumn()
        Me.Column1 = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2CommitteeMemberID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Active = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MemberSince = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TermExpires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Custom1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Custom2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Custom3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Custom4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Custom5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SortName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.DsCommitteeMembersAndProfiles2 = New Belbenix.dsCommitteeMembersAndProfiles()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2CommitteeMemberID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OrgProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Active = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MemberSince = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TermExpires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Custom1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Custom2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Custom3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Custom4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Custom5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SortName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.dgAttendees = New Xceed.Grid.GridControl()
        Me.colAttendeeID = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.colFirstName = New Xceed.Grid.DataBoundColumn()
        Me.colLastName = New Xceed.Grid.DataBoundColumn()
        Me.colMi = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCounty = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneDefault = New Xceed.Grid.DataBoundColumn()
        Me.colHomePhone = New Xceed.Grid.DataBoundColumn()
        Me.colCellPhone = New Xceed.Grid.DataBoundColumn()
        Me.colExt = New Xceed.Grid.DataBoundColumn()
        Me.colFax = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colWebsite = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colProspect = New Xceed.Grid.DataBoundColumn()
        Me.colEmployee = New Xceed.Grid.DataBoundColumn()
        Me.colVendor = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesFT = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesPT = New Xceed.Grid.DataBoundColumn()
        Me.colNAICSCode = New Xceed.Grid.DataBoundColumn()
        Me.colSicCode = New Xceed.Grid.DataBoundColumn()
        Me.colReferredby = New Xceed.Grid.DataBoundColumn()
        Me.colSalFormal = New Xceed.Grid.DataBoundColumn()
        Me.colSalInformal = New Xceed.Grid.DataBoundColumn()
        Me.colSalMailLabel = New Xceed.Grid.DataBoundColumn()
        Me.colSal4 = New Xceed.Grid.DataBoundColumn()
        Me.colSal5 = New Xceed.Grid.DataBoundColumn()
        Me.colSal6 = New Xceed.Grid.DataBoundColumn()
        Me.colGender = New Xceed.Grid.DataBoundColumn()
        Me.colSSN = New Xceed.Grid.DataBoundColumn()
        Me.colTaxID = New Xceed.Grid.DataBoundColumn()
        Me.colBirthDate = New Xceed.Grid.DataBoundColumn()
        Me.colExpr2 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr3 = New Xceed.Grid.DataBoundColumn()
        Me.colUC1 = New Xceed.Grid.DataBoundColumn()
        Me.colUC2 = New Xceed.Grid.DataBoundColumn()
        Me.colUC3 = New Xceed.Grid.DataBoundColumn()
        Me.colUC4 = New Xceed.Grid.DataBoundColumn()
        Me.colUC5 = New Xceed.Grid.DataBoundColumn()
        Me.colUC6 = New Xceed.Grid.DataBoundColumn()
        Me.colUC7 = New Xceed.Grid.DataBoundColumn()
        Me.colUC8 = New Xceed.Grid.DataBoundColumn()
        Me.colUC9 = New Xceed.Grid.DataBoundColumn()
        Me.colUC10 = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colPassword = New Xceed.Grid.DataBoundColumn()
        Me.colPreferedContact = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colCustStatus = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colBillManually = New Xceed.Grid.DataBoundColumn()
        Me.colPreferredPaymentMethod = New Xceed.Grid.DataBoundColumn()
        Me.colCreditRating = New Xceed.Grid.DataBoundColumn()
        Me.colDBA = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AttendeeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetingID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FirstName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LastName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Mi = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1County = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Country = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PhoneDefault = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HomePhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CellPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Fax = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Website = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Prospect = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Employee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Vendor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesFT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesPT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NAICSCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SicCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Referredby = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalFormal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalInformal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalMailLabel = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Gender = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SSN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BirthDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC7 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC8 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC9 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC10 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Password = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferedContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CustStatus = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillManually = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferredPaymentMethod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditRating = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DBA = New Xceed.Grid.DataCell()
        Me.DsAttendeesAndProfiles1 = New Belbenix.dsAttendeesAndProfiles()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1AttendeeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetingID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FirstName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LastName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Mi = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1County = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Country = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PhoneDefault = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HomePhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CellPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Fax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Website = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Prospect = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Employee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Vendor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesFT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesPT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NAICSCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SicCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Referredby = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalFormal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalInformal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalMailLabel = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Gender = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SSN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BirthDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC7 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC8 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC9 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC10 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Password = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferedContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CustStatus = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillManually = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferredPaymentMethod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditRating = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DBA = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.cmdNewAttendee = New System.Windows.Forms.Button()
        Me.daCommitteeMembersAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daAttendeesAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.lblMeetingID = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.daCommitteeMeetings = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        CType(Me.DsCommitteeMeetings1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgSelectAttendees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCommitteeMembersAndProfiles2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAttendees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAttendeesAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTitle
        '
        Me.txtTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.Title", True))
        Me.txtTitle.Location = New System.Drawing.Point(8, 24)
        Me.txtTitle.MaxLength = 254
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(748, 22)
        Me.txtTitle.TabIndex = 0
        '
        'DsCommitteeMeetings1
        '
        Me.DsCommitteeMeetings1.DataSetName = "dsCommitteeMeetings"
        Me.DsCommitteeMeetings1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommitteeMeetings1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Meeting Title"
        '
        'txtPurpose
        '
        Me.txtPurpose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPurpose.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.Purpose", True))
        Me.txtPurpose.Location = New System.Drawing.Point(8, 104)
        Me.txtPurpose.MaxLength = 3000
        Me.txtPurpose.Multiline = True
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPurpose.Size = New System.Drawing.Size(748, 88)
        Me.txtPurpose.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Meeting Purpose"
        '
        'dteMeetingDate
        '
        Me.dteMeetingDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingDate", True))
        Me.dteMeetingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteMeetingDate.Location = New System.Drawing.Point(8, 64)
        Me.dteMeetingDate.Name = "dteMeetingDate"
        Me.dteMeetingDate.Size = New System.Drawing.Size(120, 22)
        Me.dteMeetingDate.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Meeting Date"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(224, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Notes (Internal)"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.Notes", True))
        Me.txtNotes.Location = New System.Drawing.Point(8, 376)
        Me.txtNotes.MaxLength = 3000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(748, 90)
        Me.txtNotes.TabIndex = 20
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtZipExt)
        Me.GroupBox1.Controls.Add(Me.txtZip)
        Me.GroupBox1.Controls.Add(Me.ddState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblAddress1)
        Me.GroupBox1.Controls.Add(Me.lblAddress2)
        Me.GroupBox1.Controls.Add(Me.txtAddress2)
        Me.GroupBox1.Controls.Add(Me.txtAddress1)
        Me.GroupBox1.Controls.Add(Me.lblZip)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.lblDash)
        Me.GroupBox1.Controls.Add(Me.lblZipExt)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(507, 152)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Location Information"
        '
        'txtZipExt
        '
        Me.txtZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingZipExt", True))
        Me.txtZipExt.Location = New System.Drawing.Point(357, 120)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(48, 22)
        Me.txtZipExt.TabIndex = 99
        '
        'txtZip
        '
        Me.txtZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingZip", True))
        Me.txtZip.Location = New System.Drawing.Point(232, 120)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(107, 22)
        Me.txtZip.TabIndex = 98
        '
        'ddState
        '
        Me.ddState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingState", True))
        Me.ddState.Location = New System.Drawing.Point(144, 120)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(80, 22)
        Me.ddState.TabIndex = 97
        '
        'txtCity
        '
        Me.txtCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingCity", True))
        Me.txtCity.Location = New System.Drawing.Point(16, 120)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(112, 22)
        Me.txtCity.TabIndex = 96
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(16, 24)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress1.TabIndex = 106
        Me.lblAddress1.Text = "Address 1"
        '
        'lblAddress2
        '
        Me.lblAddress2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress2.Location = New System.Drawing.Point(16, 64)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress2.TabIndex = 105
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingAddress2", True))
        Me.txtAddress2.Location = New System.Drawing.Point(16, 80)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(389, 22)
        Me.txtAddress2.TabIndex = 95
        '
        'txtAddress1
        '
        Me.txtAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingAddress1", True))
        Me.txtAddress1.Location = New System.Drawing.Point(16, 40)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(389, 22)
        Me.txtAddress1.TabIndex = 94
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(232, 104)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(119, 16)
        Me.lblZip.TabIndex = 104
        Me.lblZip.Text = "Zip/Postal Code"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(16, 104)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(64, 16)
        Me.lblCity.TabIndex = 103
        Me.lblCity.Text = "City"
        '
        'lblDash
        '
        Me.lblDash.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDash.Location = New System.Drawing.Point(341, 120)
        Me.lblDash.Name = "lblDash"
        Me.lblDash.Size = New System.Drawing.Size(16, 16)
        Me.lblDash.TabIndex = 102
        Me.lblDash.Text = "__"
        Me.lblDash.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblZipExt
        '
        Me.lblZipExt.Location = New System.Drawing.Point(357, 104)
        Me.lblZipExt.Name = "lblZipExt"
        Me.lblZipExt.Size = New System.Drawing.Size(64, 16)
        Me.lblZipExt.TabIndex = 101
        Me.lblZipExt.Text = "Zip Ext"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(144, 104)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(82, 16)
        Me.lblState.TabIndex = 100
        Me.lblState.Text = "State/Prov"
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
        'txtMeetingTime
        '
        Me.txtMeetingTime.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingTime", True))
        Me.txtMeetingTime.Location = New System.Drawing.Point(144, 64)
        Me.txtMeetingTime.Name = "txtMeetingTime"
        Me.txtMeetingTime.Size = New System.Drawing.Size(112, 22)
        Me.txtMeetingTime.TabIndex = 97
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(144, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Meeting Time"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(772, 509)
        Me.TabControl1.TabIndex = 99
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtNotes)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.dteMeetingDate)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.txtPurpose)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtMeetingTime)
        Me.TabPage1.Controls.Add(Me.txtCommitteeID)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(764, 482)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Meeting Info"
        '
        'txtCommitteeID
        '
        Me.txtCommitteeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.CommitteeID", True))
        Me.txtCommitteeID.Location = New System.Drawing.Point(644, 64)
        Me.txtCommitteeID.Name = "txtCommitteeID"
        Me.txtCommitteeID.ReadOnly = True
        Me.txtCommitteeID.Size = New System.Drawing.Size(112, 22)
        Me.txtCommitteeID.TabIndex = 108
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(644, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Committee ID"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtAgenda)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(764, 483)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Meeting Agenda"
        '
        'txtAgenda
        '
        Me.txtAgenda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgenda.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingAgenda", True))
        Me.txtAgenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgenda.Location = New System.Drawing.Point(0, 0)
        Me.txtAgenda.Multiline = True
        Me.txtAgenda.Name = "txtAgenda"
        Me.txtAgenda.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAgenda.Size = New System.Drawing.Size(764, 483)
        Me.txtAgenda.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtMinutes)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(764, 483)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Meeting Minutes"
        '
        'txtMinutes
        '
        Me.txtMinutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinutes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingMinutes", True))
        Me.txtMinutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMinutes.Location = New System.Drawing.Point(0, 0)
        Me.txtMinutes.Multiline = True
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMinutes.Size = New System.Drawing.Size(764, 483)
        Me.txtMinutes.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.dgSelectAttendees)
        Me.TabPage4.Controls.Add(Me.dgAttendees)
        Me.TabPage4.Controls.Add(Me.cmdExcelExport)
        Me.TabPage4.Controls.Add(Me.cmdNewAttendee)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(764, 483)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Attendees"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 14)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Select Attendees:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 14)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Attendees:"
        '
        'dgSelectAttendees
        '
        Me.dgSelectAttendees.Columns.Add(Me.colCommitteeMemberID)
        Me.dgSelectAttendees.Columns.Add(Me.colProfileID1)
        Me.dgSelectAttendees.Columns.Add(Me.colOrgProfileID)
        Me.dgSelectAttendees.Columns.Add(Me.colProfileName)
        Me.dgSelectAttendees.Columns.Add(Me.colOrgName1)
        Me.dgSelectAttendees.Columns.Add(Me.colTitle1)
        Me.dgSelectAttendees.Columns.Add(Me.colActive)
        Me.dgSelectAttendees.Columns.Add(Me.colMemberSince)
        Me.dgSelectAttendees.Columns.Add(Me.colDateInactive1)
        Me.dgSelectAttendees.Columns.Add(Me.colTermExpires)
        Me.dgSelectAttendees.Columns.Add(Me.colCustom1)
        Me.dgSelectAttendees.Columns.Add(Me.colCustom2)
        Me.dgSelectAttendees.Columns.Add(Me.colCustom3)
        Me.dgSelectAttendees.Columns.Add(Me.colCustom4)
        Me.dgSelectAttendees.Columns.Add(Me.colCustom5)
        Me.dgSelectAttendees.Columns.Add(Me.colSortName)
        Me.dgSelectAttendees.Columns.Add(Me.colEmail1)
        Me.dgSelectAttendees.Columns.Add(Me.colWorkPhone1)
        Me.dgSelectAttendees.Columns.Add(Me.Column1)
        Me.dgSelectAttendees.DataMember = "CommitteeMember"
        Me.dgSelectAttendees.DataRowTemplate = Me.dataRowTemplate2
        Me.dgSelectAttendees.DataSource = Me.DsCommitteeMembersAndProfiles2
        Me.dgSelectAttendees.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgSelectAttendees.Location = New System.Drawing.Point(9, 21)
        Me.dgSelectAttendees.Name = "dgSelectAttendees"
        Me.dgSelectAttendees.Size = New System.Drawing.Size(747, 127)
        Me.dgSelectAttendees.TabIndex = 31
        '
        'colCommitteeMemberID
        '
        Me.colCommitteeMemberID.Title = "CommitteeMemberID"
        Me.colCommitteeMemberID.Visible = False
        Me.colCommitteeMemberID.VisibleIndex = 3
        Me.colCommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 2
        Me.colProfileID1.Initialize("ProfileID")
        '
        'colOrgProfileID
        '
        Me.colOrgProfileID.Title = "OrgProfileID"
        Me.colOrgProfileID.Visible = False
        Me.colOrgProfileID.VisibleIndex = 4
        Me.colOrgProfileID.Initialize("OrgProfileID")
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 1
        Me.colProfileName.Width = 473
        Me.colProfileName.Initialize("ProfileName")
        '
        'colOrgName1
        '
        Me.colOrgName1.Title = "OrgName"
        Me.colOrgName1.Visible = False
        Me.colOrgName1.VisibleIndex = 5
        Me.colOrgName1.Initialize("OrgName")
        '
        'colTitle1
        '
        Me.colTitle1.Title = "Title"
        Me.colTitle1.Visible = False
        Me.colTitle1.VisibleIndex = 6
        Me.colTitle1.Initialize("Title")
        '
        'colActive
        '
        Me.colActive.Title = "Active"
        Me.colActive.Visible = False
        Me.colActive.VisibleIndex = 7
        Me.colActive.Initialize("Active")
        '
        'colMemberSince
        '
        Me.colMemberSince.Title = "MemberSince"
        Me.colMemberSince.Visible = False
        Me.colMemberSince.VisibleIndex = 8
        Me.colMemberSince.Initialize("MemberSince")
        '
        'colDateInactive1
        '
        Me.colDateInactive1.Title = "DateInactive"
        Me.colDateInactive1.Visible = False
        Me.colDateInactive1.VisibleIndex = 9
        Me.colDateInactive1.Initialize("DateInactive")
        '
        'colTermExpires
        '
        Me.colTermExpires.Title = "TermExpires"
        Me.colTermExpires.Visible = False
        Me.colTermExpires.VisibleIndex = 10
        Me.colTermExpires.Initialize("TermExpires")
        '
        'colCustom1
        '
        Me.colCustom1.Title = "Custom1"
        Me.colCustom1.Visible = False
        Me.colCustom1.VisibleIndex = 11
        Me.colCustom1.Initialize("Custom1")
        '
        'colCustom2
        '
        Me.colCustom2.Title = "Custom2"
        Me.colCustom2.Visible = False
        Me.colCustom2.VisibleIndex = 12
        Me.colCustom2.Initialize("Custom2")
        '
        'colCustom3
        '
        Me.colCustom3.Title = "Custom3"
        Me.colCustom3.Visible = False
        Me.colCustom3.VisibleIndex = 13
        Me.colCustom3.Initialize("Custom3")
        '
        'colCustom4
        '
        Me.colCustom4.Title = "Custom4"
        Me.colCustom4.Visible = False
        Me.colCustom4.VisibleIndex = 14
        Me.colCustom4.Initialize("Custom4")
        '
        'colCustom5
        '
        Me.colCustom5.Title = "Custom5"
        Me.colCustom5.Visible = False
        Me.colCustom5.VisibleIndex = 15
        Me.colCustom5.Initialize("Custom5")
        '
        'colSortName
        '
        Me.colSortName.Title = "SortName"
        Me.colSortName.Visible = False
        Me.colSortName.VisibleIndex = 16
        Me.colSortName.Initialize("SortName")
        '
        'colEmail1
        '
        Me.colEmail1.Title = "Email"
        Me.colEmail1.Visible = False
        Me.colEmail1.VisibleIndex = 17
        Me.colEmail1.Initialize("Email")
        '
        'colWorkPhone1
        '
        Me.colWorkPhone1.Title = "WorkPhone"
        Me.colWorkPhone1.Visible = False
        Me.colWorkPhone1.VisibleIndex = 18
        Me.colWorkPhone1.Initialize("WorkPhone")
        '
        'Column1
        '
        Me.Column1.VisibleIndex = 0
        Me.Column1.Initialize("Select", GetType(Boolean))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommitteeMemberID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Title)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Active)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MemberSince)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateInactive)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TermExpires)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Custom1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Custom2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Custom3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Custom4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Custom5)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SortName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2WorkPhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        '
        'celldataRowTemplate2CommitteeMemberID
        '
        Me.celldataRowTemplate2CommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'celldataRowTemplate2ProfileID
        '
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate2OrgProfileID
        '
        Me.celldataRowTemplate2OrgProfileID.Initialize("OrgProfileID")
        '
        'celldataRowTemplate2ProfileName
        '
        Me.celldataRowTemplate2ProfileName.Initialize("ProfileName")
        '
        'celldataRowTemplate2OrgName
        '
        Me.celldataRowTemplate2OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate2Title
        '
        Me.celldataRowTemplate2Title.Initialize("Title")
        '
        'celldataRowTemplate2Active
        '
        Me.celldataRowTemplate2Active.Initialize("Active")
        '
        'celldataRowTemplate2MemberSince
        '
        Me.celldataRowTemplate2MemberSince.Initialize("MemberSince")
        '
        'celldataRowTemplate2DateInactive
        '
        Me.celldataRowTemplate2DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate2TermExpires
        '
        Me.celldataRowTemplate2TermExpires.Initialize("TermExpires")
        '
        'celldataRowTemplate2Custom1
        '
        Me.celldataRowTemplate2Custom1.Initialize("Custom1")
        '
        'celldataRowTemplate2Custom2
        '
        Me.celldataRowTemplate2Custom2.Initialize("Custom2")
        '
        'celldataRowTemplate2Custom3
        '
        Me.celldataRowTemplate2Custom3.Initialize("Custom3")
        '
        'celldataRowTemplate2Custom4
        '
        Me.celldataRowTemplate2Custom4.Initialize("Custom4")
        '
        'celldataRowTemplate2Custom5
        '
        Me.celldataRowTemplate2Custom5.Initialize("Custom5")
        '
        'celldataRowTemplate2SortName
        '
        Me.celldataRowTemplate2SortName.Initialize("SortName")
        '
        'celldataRowTemplate2Email
        '
        Me.celldataRowTemplate2Email.Initialize("Email")
        '
        'celldataRowTemplate2WorkPhone
        '
        Me.celldataRowTemplate2WorkPhone.Initialize("WorkPhone")
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("Select")
        '
        'DsCommitteeMembersAndProfiles2
        '
        Me.DsCommitteeMembersAndProfiles2.DataSetName = "dsCommitteeMembersAndProfiles"
        Me.DsCommitteeMembersAndProfiles2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommitteeMembersAndProfiles2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommitteeMemberID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Title)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Active)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MemberSince)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateInactive)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TermExpires)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Custom1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Custom2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Custom3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Custom4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Custom5)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SortName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2WorkPhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        '
        'cellColumnManagerRow2CommitteeMemberID
        '
        Me.cellColumnManagerRow2CommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow2OrgProfileID
        '
        Me.cellColumnManagerRow2OrgProfileID.Initialize("OrgProfileID")
        '
        'cellColumnManagerRow2ProfileName
        '
        Me.cellColumnManagerRow2ProfileName.Initialize("ProfileName")
        '
        'cellColumnManagerRow2OrgName
        '
        Me.cellColumnManagerRow2OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow2Title
        '
        Me.cellColumnManagerRow2Title.Initialize("Title")
        '
        'cellColumnManagerRow2Active
        '
        Me.cellColumnManagerRow2Active.Initialize("Active")
        '
        'cellColumnManagerRow2MemberSince
        '
        Me.cellColumnManagerRow2MemberSince.Initialize("MemberSince")
        '
        'cellColumnManagerRow2DateInactive
        '
        Me.cellColumnManagerRow2DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow2TermExpires
        '
        Me.cellColumnManagerRow2TermExpires.Initialize("TermExpires")
        '
        'cellColumnManagerRow2Custom1
        '
        Me.cellColumnManagerRow2Custom1.Initialize("Custom1")
        '
        'cellColumnManagerRow2Custom2
        '
        Me.cellColumnManagerRow2Custom2.Initialize("Custom2")
        '
        'cellColumnManagerRow2Custom3
        '
        Me.cellColumnManagerRow2Custom3.Initialize("Custom3")
        '
        'cellColumnManagerRow2Custom4
        '
        Me.cellColumnManagerRow2Custom4.Initialize("Custom4")
        '
        'cellColumnManagerRow2Custom5
        '
        Me.cellColumnManagerRow2Custom5.Initialize("Custom5")
        '
        'cellColumnManagerRow2SortName
        '
        Me.cellColumnManagerRow2SortName.Initialize("SortName")
        '
        'cellColumnManagerRow2Email
        '
        Me.cellColumnManagerRow2Email.Initialize("Email")
        '
        'cellColumnManagerRow2WorkPhone
        '
        Me.cellColumnManagerRow2WorkPhone.Initialize("WorkPhone")
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("Select")
        '
        'dgAttendees
        '
        Me.dgAttendees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAttendees.Columns.Add(Me.colAttendeeID)
        Me.dgAttendees.Columns.Add(Me.colMeetingID)
        Me.dgAttendees.Columns.Add(Me.colProfileID)
        Me.dgAttendees.Columns.Add(Me.colDateCreated)
        Me.dgAttendees.Columns.Add(Me.colDateChanged)
        Me.dgAttendees.Columns.Add(Me.colChangedBy)
        Me.dgAttendees.Columns.Add(Me.colExpr1)
        Me.dgAttendees.Columns.Add(Me.colOrgInd)
        Me.dgAttendees.Columns.Add(Me.colOrgName)
        Me.dgAttendees.Columns.Add(Me.colFirstName)
        Me.dgAttendees.Columns.Add(Me.colLastName)
        Me.dgAttendees.Columns.Add(Me.colMi)
        Me.dgAttendees.Columns.Add(Me.colPrefix)
        Me.dgAttendees.Columns.Add(Me.colSuffix)
        Me.dgAttendees.Columns.Add(Me.colTitle)
        Me.dgAttendees.Columns.Add(Me.colAddress1)
        Me.dgAttendees.Columns.Add(Me.colAddress2)
        Me.dgAttendees.Columns.Add(Me.colCity)
        Me.dgAttendees.Columns.Add(Me.colState)
        Me.dgAttendees.Columns.Add(Me.colZip)
        Me.dgAttendees.Columns.Add(Me.colZipExt)
        Me.dgAttendees.Columns.Add(Me.colCounty)
        Me.dgAttendees.Columns.Add(Me.colCountry)
        Me.dgAttendees.Columns.Add(Me.colWorkPhone)
        Me.dgAttendees.Columns.Add(Me.colPhoneDefault)
        Me.dgAttendees.Columns.Add(Me.colHomePhone)
        Me.dgAttendees.Columns.Add(Me.colCellPhone)
        Me.dgAttendees.Columns.Add(Me.colExt)
        Me.dgAttendees.Columns.Add(Me.colFax)
        Me.dgAttendees.Columns.Add(Me.colEmail)
        Me.dgAttendees.Columns.Add(Me.colWebsite)
        Me.dgAttendees.Columns.Add(Me.colMember)
        Me.dgAttendees.Columns.Add(Me.colProspect)
        Me.dgAttendees.Columns.Add(Me.colEmployee)
        Me.dgAttendees.Columns.Add(Me.colVendor)
        Me.dgAttendees.Columns.Add(Me.colReportName)
        Me.dgAttendees.Columns.Add(Me.colASF)
        Me.dgAttendees.Columns.Add(Me.colEmployeesFT)
        Me.dgAttendees.Columns.Add(Me.colEmployeesPT)
        Me.dgAttendees.Columns.Add(Me.colNAICSCode)
        Me.dgAttendees.Columns.Add(Me.colSicCode)
        Me.dgAttendees.Columns.Add(Me.colReferredby)
        Me.dgAttendees.Columns.Add(Me.colSalFormal)
        Me.dgAttendees.Columns.Add(Me.colSalInformal)
        Me.dgAttendees.Columns.Add(Me.colSalMailLabel)
        Me.dgAttendees.Columns.Add(Me.colSal4)
        Me.dgAttendees.Columns.Add(Me.colSal5)
        Me.dgAttendees.Columns.Add(Me.colSal6)
        Me.dgAttendees.Columns.Add(Me.colGender)
        Me.dgAttendees.Columns.Add(Me.colSSN)
        Me.dgAttendees.Columns.Add(Me.colTaxID)
        Me.dgAttendees.Columns.Add(Me.colBirthDate)
        Me.dgAttendees.Columns.Add(Me.colExpr2)
        Me.dgAttendees.Columns.Add(Me.colExpr3)
        Me.dgAttendees.Columns.Add(Me.colUC1)
        Me.dgAttendees.Columns.Add(Me.colUC2)
        Me.dgAttendees.Columns.Add(Me.colUC3)
        Me.dgAttendees.Columns.Add(Me.colUC4)
        Me.dgAttendees.Columns.Add(Me.colUC5)
        Me.dgAttendees.Columns.Add(Me.colUC6)
        Me.dgAttendees.Columns.Add(Me.colUC7)
        Me.dgAttendees.Columns.Add(Me.colUC8)
        Me.dgAttendees.Columns.Add(Me.colUC9)
        Me.dgAttendees.Columns.Add(Me.colUC10)
        Me.dgAttendees.Columns.Add(Me.colUserName)
        Me.dgAttendees.Columns.Add(Me.colPassword)
        Me.dgAttendees.Columns.Add(Me.colPreferedContact)
        Me.dgAttendees.Columns.Add(Me.colInactive)
        Me.dgAttendees.Columns.Add(Me.colDateInactive)
        Me.dgAttendees.Columns.Add(Me.colCustStatus)
        Me.dgAttendees.Columns.Add(Me.colSoldBy)
        Me.dgAttendees.Columns.Add(Me.colAssignedTo)
        Me.dgAttendees.Columns.Add(Me.colBillManually)
        Me.dgAttendees.Columns.Add(Me.colPreferredPaymentMethod)
        Me.dgAttendees.Columns.Add(Me.colCreditRating)
        Me.dgAttendees.Columns.Add(Me.colDBA)
        Me.dgAttendees.DataMember = "CommitteeMeetingAttendee"
        Me.dgAttendees.DataRowTemplate = Me.dataRowTemplate1
        Me.dgAttendees.DataSource = Me.DsAttendeesAndProfiles1
        Me.dgAttendees.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgAttendees.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgAttendees.Location = New System.Drawing.Point(8, 207)
        Me.dgAttendees.Name = "dgAttendees"
        Me.dgAttendees.ReadOnly = True
        Me.dgAttendees.Size = New System.Drawing.Size(748, 261)
        Me.dgAttendees.TabIndex = 30
        '
        'colAttendeeID
        '
        Me.colAttendeeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAttendeeID.Title = "AttendeeID"
        Me.colAttendeeID.VisibleIndex = 1
        Me.colAttendeeID.Width = 115
        Me.colAttendeeID.Initialize("AttendeeID")
        '
        'colMeetingID
        '
        Me.colMeetingID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMeetingID.Title = "MeetingID"
        Me.colMeetingID.VisibleIndex = 2
        Me.colMeetingID.Initialize("MeetingID")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 4
        Me.colProfileID.Initialize("ProfileID")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 5
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 6
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.VisibleIndex = 7
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colExpr1
        '
        Me.colExpr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.VisibleIndex = 8
        Me.colExpr1.Initialize("Expr1")
        '
        'colOrgInd
        '
        Me.colOrgInd.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgInd.Title = "OrgInd"
        Me.colOrgInd.VisibleIndex = 9
        Me.colOrgInd.Initialize("OrgInd")
        '
        'colOrgName
        '
        Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgName.Title = "OrgName"
        Me.colOrgName.VisibleIndex = 10
        Me.colOrgName.Initialize("OrgName")
        '
        'colFirstName
        '
        Me.colFirstName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFirstName.Title = "FirstName"
        Me.colFirstName.VisibleIndex = 11
        Me.colFirstName.Initialize("FirstName")
        '
        'colLastName
        '
        Me.colLastName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLastName.Title = "LastName"
        Me.colLastName.VisibleIndex = 12
        Me.colLastName.Initialize("LastName")
        '
        'colMi
        '
        Me.colMi.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMi.Title = "Mi"
        Me.colMi.VisibleIndex = 13
        Me.colMi.Initialize("Mi")
        '
        'colPrefix
        '
        Me.colPrefix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPrefix.Title = "Prefix"
        Me.colPrefix.VisibleIndex = 14
        Me.colPrefix.Initialize("Prefix")
        '
        'colSuffix
        '
        Me.colSuffix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSuffix.Title = "Suffix"
        Me.colSuffix.VisibleIndex = 15
        Me.colSuffix.Initialize("Suffix")
        '
        'colTitle
        '
        Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 16
        Me.colTitle.Initialize("Title")
        '
        'colAddress1
        '
        Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 17
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 18
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 19
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 20
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 21
        Me.colZip.Width = 120
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 22
        Me.colZipExt.Initialize("ZipExt")
        '
        'colCounty
        '
        Me.colCounty.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCounty.Title = "County"
        Me.colCounty.VisibleIndex = 23
        Me.colCounty.Initialize("County")
        '
        'colCountry
        '
        Me.colCountry.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 24
        Me.colCountry.Initialize("Country")
        '
        'colWorkPhone
        '
        Me.colWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWorkPhone.Title = "WorkPhone"
        Me.colWorkPhone.VisibleIndex = 25
        Me.colWorkPhone.Initialize("WorkPhone")
        '
        'colPhoneDefault
        '
        Me.colPhoneDefault.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhoneDefault.Title = "PhoneDefault"
        Me.colPhoneDefault.VisibleIndex = 26
        Me.colPhoneDefault.Initialize("PhoneDefault")
        '
        'colHomePhone
        '
        Me.colHomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHomePhone.Title = "HomePhone"
        Me.colHomePhone.VisibleIndex = 27
        Me.colHomePhone.Initialize("HomePhone")
        '
        'colCellPhone
        '
        Me.colCellPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCellPhone.Title = "CellPhone"
        Me.colCellPhone.VisibleIndex = 28
        Me.colCellPhone.Initialize("CellPhone")
        '
        'colExt
        '
        Me.colExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExt.Title = "Ext"
        Me.colExt.VisibleIndex = 29
        Me.colExt.Initialize("Ext")
        '
        'colFax
        '
        Me.colFax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFax.Title = "Fax"
        Me.colFax.VisibleIndex = 30
        Me.colFax.Initialize("Fax")
        '
        'colEmail
        '
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 31
        Me.colEmail.Initialize("Email")
        '
        'colWebsite
        '
        Me.colWebsite.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWebsite.Title = "Website"
        Me.colWebsite.VisibleIndex = 32
        Me.colWebsite.Initialize("Website")
        '
        'colMember
        '
        Me.colMember.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 33
        Me.colMember.Initialize("Member")
        '
        'colProspect
        '
        Me.colProspect.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProspect.Title = "Prospect"
        Me.colProspect.VisibleIndex = 34
        Me.colProspect.Initialize("Prospect")
        '
        'colEmployee
        '
        Me.colEmployee.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployee.Title = "Employee"
        Me.colEmployee.VisibleIndex = 35
        Me.colEmployee.Initialize("Employee")
        '
        'colVendor
        '
        Me.colVendor.SortDirection = Xceed.Grid.SortDirection.None
        Me.colVendor.Title = "Vendor"
        Me.colVendor.VisibleIndex = 36
        Me.colVendor.Initialize("Vendor")
        '
        'colReportName
        '
        Me.colReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReportName.Title = "ReportName"
        Me.colReportName.VisibleIndex = 3
        Me.colReportName.Width = 134
        Me.colReportName.Initialize("ReportName")
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Committee Member"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 613
        Me.colASF.Initialize("ASF")
        '
        'colEmployeesFT
        '
        Me.colEmployeesFT.Title = "EmployeesFT"
        Me.colEmployeesFT.VisibleIndex = 37
        Me.colEmployeesFT.Initialize("EmployeesFT")
        '
        'colEmployeesPT
        '
        Me.colEmployeesPT.Title = "EmployeesPT"
        Me.colEmployeesPT.VisibleIndex = 38
        Me.colEmployeesPT.Initialize("EmployeesPT")
        '
        'colNAICSCode
        '
        Me.colNAICSCode.Title = "NAICSCode"
        Me.colNAICSCode.VisibleIndex = 39
        Me.colNAICSCode.Initialize("NAICSCode")
        '
        'colSicCode
        '
        Me.colSicCode.Title = "SicCode"
        Me.colSicCode.VisibleIndex = 40
        Me.colSicCode.Initialize("SicCode")
        '
        'colReferredby
        '
        Me.colReferredby.Title = "Referredby"
        Me.colReferredby.VisibleIndex = 41
        Me.colReferredby.Initialize("Referredby")
        '
        'colSalFormal
        '
        Me.colSalFormal.Title = "SalFormal"
        Me.colSalFormal.VisibleIndex = 42
        Me.colSalFormal.Initialize("SalFormal")
        '
        'colSalInformal
        '
        Me.colSalInformal.Title = "SalInformal"
        Me.colSalInformal.VisibleIndex = 43
        Me.colSalInformal.Initialize("SalInformal")
        '
        'colSalMailLabel
        '
        Me.colSalMailLabel.Title = "SalMailLabel"
        Me.colSalMailLabel.VisibleIndex = 44
        Me.colSalMailLabel.Initialize("SalMailLabel")
        '
        'colSal4
        '
        Me.colSal4.Title = "Sal4"
        Me.colSal4.VisibleIndex = 45
        Me.colSal4.Initialize("Sal4")
        '
        'colSal5
        '
        Me.colSal5.Title = "Sal5"
        Me.colSal5.VisibleIndex = 46
        Me.colSal5.Initialize("Sal5")
        '
        'colSal6
        '
        Me.colSal6.Title = "Sal6"
        Me.colSal6.VisibleIndex = 47
        Me.colSal6.Initialize("Sal6")
        '
        'colGender
        '
        Me.colGender.Title = "Gender"
        Me.colGender.VisibleIndex = 48
        Me.colGender.Initialize("Gender")
        '
        'colSSN
        '
        Me.colSSN.Title = "SSN"
        Me.colSSN.VisibleIndex = 49
        Me.colSSN.Initialize("SSN")
        '
        'colTaxID
        '
        Me.colTaxID.Title = "TaxID"
        Me.colTaxID.VisibleIndex = 50
        Me.colTaxID.Initialize("TaxID")
        '
        'colBirthDate
        '
        Me.colBirthDate.Title = "BirthDate"
        Me.colBirthDate.VisibleIndex = 51
        Me.colBirthDate.Initialize("BirthDate")
        '
        'colExpr2
        '
        Me.colExpr2.Title = "Expr2"
        Me.colExpr2.VisibleIndex = 52
        Me.colExpr2.Initialize("Expr2")
        '
        'colExpr3
        '
        Me.colExpr3.Title = "Expr3"
        Me.colExpr3.VisibleIndex = 53
        Me.colExpr3.Initialize("Expr3")
        '
        'colUC1
        '
        Me.colUC1.Title = "UC1"
        Me.colUC1.VisibleIndex = 54
        Me.colUC1.Initialize("UC1")
        '
        'colUC2
        '
        Me.colUC2.Title = "UC2"
        Me.colUC2.VisibleIndex = 55
        Me.colUC2.Initialize("UC2")
        '
        'colUC3
        '
        Me.colUC3.Title = "UC3"
        Me.colUC3.VisibleIndex = 56
        Me.colUC3.Initialize("UC3")
        '
        'colUC4
        '
        Me.colUC4.Title = "UC4"
        Me.colUC4.VisibleIndex = 57
        Me.colUC4.Initialize("UC4")
        '
        'colUC5
        '
        Me.colUC5.Title = "UC5"
        Me.colUC5.VisibleIndex = 58
        Me.colUC5.Initialize("UC5")
        '
        'colUC6
        '
        Me.colUC6.Title = "UC6"
        Me.colUC6.VisibleIndex = 59
        Me.colUC6.Initialize("UC6")
        '
        'colUC7
        '
        Me.colUC7.Title = "UC7"
        Me.colUC7.VisibleIndex = 60
        Me.colUC7.Initialize("UC7")
        '
        'colUC8
        '
        Me.colUC8.Title = "UC8"
        Me.colUC8.VisibleIndex = 61
        Me.colUC8.Initialize("UC8")
        '
        'colUC9
        '
        Me.colUC9.Title = "UC9"
        Me.colUC9.VisibleIndex = 62
        Me.colUC9.Initialize("UC9")
        '
        'colUC10
        '
        Me.colUC10.Title = "UC10"
        Me.colUC10.VisibleIndex = 63
        Me.colUC10.Initialize("UC10")
        '
        'colUserName
        '
        Me.colUserName.Title = "UserName"
        Me.colUserName.VisibleIndex = 64
        Me.colUserName.Initialize("UserName")
        '
        'colPassword
        '
        Me.colPassword.Title = "Password"
        Me.colPassword.VisibleIndex = 65
        Me.colPassword.Initialize("Password")
        '
        'colPreferedContact
        '
        Me.colPreferedContact.Title = "PreferedContact"
        Me.colPreferedContact.VisibleIndex = 66
        Me.colPreferedContact.Initialize("PreferedContact")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 67
        Me.colInactive.Initialize("Inactive")
        '
        'colDateInactive
        '
        Me.colDateInactive.Title = "DateInactive"
        Me.colDateInactive.VisibleIndex = 68
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colCustStatus
        '
        Me.colCustStatus.Title = "CustStatus"
        Me.colCustStatus.VisibleIndex = 69
        Me.colCustStatus.Initialize("CustStatus")
        '
        'colSoldBy
        '
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.VisibleIndex = 70
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.VisibleIndex = 71
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colBillManually
        '
        Me.colBillManually.Title = "BillManually"
        Me.colBillManually.VisibleIndex = 72
        Me.colBillManually.Initialize("BillManually")
        '
        'colPreferredPaymentMethod
        '
        Me.colPreferredPaymentMethod.Title = "PreferredPaymentMethod"
        Me.colPreferredPaymentMethod.VisibleIndex = 73
        Me.colPreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'colCreditRating
        '
        Me.colCreditRating.Title = "CreditRating"
        Me.colCreditRating.VisibleIndex = 74
        Me.colCreditRating.Initialize("CreditRating")
        '
        'colDBA
        '
        Me.colDBA.Title = "DBA"
        Me.colDBA.VisibleIndex = 75
        Me.colDBA.Initialize("DBA")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AttendeeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetingID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgInd)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FirstName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LastName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Mi)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Prefix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Suffix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1County)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Country)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PhoneDefault)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HomePhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CellPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Ext)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Fax)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Website)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Member)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Prospect)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Employee)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Vendor)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesFT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesPT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NAICSCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SicCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Referredby)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalFormal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalInformal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalMailLabel)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Gender)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SSN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BirthDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC7)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC8)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC9)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC10)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Password)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferedContact)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateInactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CustStatus)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillManually)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferredPaymentMethod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditRating)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DBA)
        '
        'celldataRowTemplate1AttendeeID
        '
        Me.celldataRowTemplate1AttendeeID.Initialize("AttendeeID")
        '
        'celldataRowTemplate1MeetingID
        '
        Me.celldataRowTemplate1MeetingID.Initialize("MeetingID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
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
        'celldataRowTemplate1Expr1
        '
        Me.celldataRowTemplate1Expr1.Initialize("Expr1")
        '
        'celldataRowTemplate1OrgInd
        '
        Me.celldataRowTemplate1OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate1OrgName
        '
        Me.celldataRowTemplate1OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate1FirstName
        '
        Me.celldataRowTemplate1FirstName.Initialize("FirstName")
        '
        'celldataRowTemplate1LastName
        '
        Me.celldataRowTemplate1LastName.Initialize("LastName")
        '
        'celldataRowTemplate1Mi
        '
        Me.celldataRowTemplate1Mi.Initialize("Mi")
        '
        'celldataRowTemplate1Prefix
        '
        Me.celldataRowTemplate1Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate1Suffix
        '
        Me.celldataRowTemplate1Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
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
        'celldataRowTemplate1PhoneDefault
        '
        Me.celldataRowTemplate1PhoneDefault.Initialize("PhoneDefault")
        '
        'celldataRowTemplate1HomePhone
        '
        Me.celldataRowTemplate1HomePhone.Initialize("HomePhone")
        '
        'celldataRowTemplate1CellPhone
        '
        Me.celldataRowTemplate1CellPhone.Initialize("CellPhone")
        '
        'celldataRowTemplate1Ext
        '
        Me.celldataRowTemplate1Ext.Initialize("Ext")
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
        'celldataRowTemplate1Member
        '
        Me.celldataRowTemplate1Member.Initialize("Member")
        '
        'celldataRowTemplate1Prospect
        '
        Me.celldataRowTemplate1Prospect.Initialize("Prospect")
        '
        'celldataRowTemplate1Employee
        '
        Me.celldataRowTemplate1Employee.Initialize("Employee")
        '
        'celldataRowTemplate1Vendor
        '
        Me.celldataRowTemplate1Vendor.Initialize("Vendor")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1EmployeesFT
        '
        Me.celldataRowTemplate1EmployeesFT.Initialize("EmployeesFT")
        '
        'celldataRowTemplate1EmployeesPT
        '
        Me.celldataRowTemplate1EmployeesPT.Initialize("EmployeesPT")
        '
        'celldataRowTemplate1NAICSCode
        '
        Me.celldataRowTemplate1NAICSCode.Initialize("NAICSCode")
        '
        'celldataRowTemplate1SicCode
        '
        Me.celldataRowTemplate1SicCode.Initialize("SicCode")
        '
        'celldataRowTemplate1Referredby
        '
        Me.celldataRowTemplate1Referredby.Initialize("Referredby")
        '
        'celldataRowTemplate1SalFormal
        '
        Me.celldataRowTemplate1SalFormal.Initialize("SalFormal")
        '
        'celldataRowTemplate1SalInformal
        '
        Me.celldataRowTemplate1SalInformal.Initialize("SalInformal")
        '
        'celldataRowTemplate1SalMailLabel
        '
        Me.celldataRowTemplate1SalMailLabel.Initialize("SalMailLabel")
        '
        'celldataRowTemplate1Sal4
        '
        Me.celldataRowTemplate1Sal4.Initialize("Sal4")
        '
        'celldataRowTemplate1Sal5
        '
        Me.celldataRowTemplate1Sal5.Initialize("Sal5")
        '
        'celldataRowTemplate1Sal6
        '
        Me.celldataRowTemplate1Sal6.Initialize("Sal6")
        '
        'celldataRowTemplate1Gender
        '
        Me.celldataRowTemplate1Gender.Initialize("Gender")
        '
        'celldataRowTemplate1SSN
        '
        Me.celldataRowTemplate1SSN.Initialize("SSN")
        '
        'celldataRowTemplate1TaxID
        '
        Me.celldataRowTemplate1TaxID.Initialize("TaxID")
        '
        'celldataRowTemplate1BirthDate
        '
        Me.celldataRowTemplate1BirthDate.Initialize("BirthDate")
        '
        'celldataRowTemplate1Expr2
        '
        Me.celldataRowTemplate1Expr2.Initialize("Expr2")
        '
        'celldataRowTemplate1Expr3
        '
        Me.celldataRowTemplate1Expr3.Initialize("Expr3")
        '
        'celldataRowTemplate1UC1
        '
        Me.celldataRowTemplate1UC1.Initialize("UC1")
        '
        'celldataRowTemplate1UC2
        '
        Me.celldataRowTemplate1UC2.Initialize("UC2")
        '
        'celldataRowTemplate1UC3
        '
        Me.celldataRowTemplate1UC3.Initialize("UC3")
        '
        'celldataRowTemplate1UC4
        '
        Me.celldataRowTemplate1UC4.Initialize("UC4")
        '
        'celldataRowTemplate1UC5
        '
        Me.celldataRowTemplate1UC5.Initialize("UC5")
        '
        'celldataRowTemplate1UC6
        '
        Me.celldataRowTemplate1UC6.Initialize("UC6")
        '
        'celldataRowTemplate1UC7
        '
        Me.celldataRowTemplate1UC7.Initialize("UC7")
        '
        'celldataRowTemplate1UC8
        '
        Me.celldataRowTemplate1UC8.Initialize("UC8")
        '
        'celldataRowTemplate1UC9
        '
        Me.celldataRowTemplate1UC9.Initialize("UC9")
        '
        'celldataRowTemplate1UC10
        '
        Me.celldataRowTemplate1UC10.Initialize("UC10")
        '
        'celldataRowTemplate1UserName
        '
        Me.celldataRowTemplate1UserName.Initialize("UserName")
        '
        'celldataRowTemplate1Password
        '
        Me.celldataRowTemplate1Password.Initialize("Password")
        '
        'celldataRowTemplate1PreferedContact
        '
        Me.celldataRowTemplate1PreferedContact.Initialize("PreferedContact")
        '
        'celldataRowTemplate1Inactive
        '
        Me.celldataRowTemplate1Inactive.Initialize("Inactive")
        '
        'celldataRowTemplate1DateInactive
        '
        Me.celldataRowTemplate1DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate1CustStatus
        '
        Me.celldataRowTemplate1CustStatus.Initialize("CustStatus")
        '
        'celldataRowTemplate1SoldBy
        '
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1BillManually
        '
        Me.celldataRowTemplate1BillManually.Initialize("BillManually")
        '
        'celldataRowTemplate1PreferredPaymentMethod
        '
        Me.celldataRowTemplate1PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'celldataRowTemplate1CreditRating
        '
        Me.celldataRowTemplate1CreditRating.Initialize("CreditRating")
        '
        'celldataRowTemplate1DBA
        '
        Me.celldataRowTemplate1DBA.Initialize("DBA")
        '
        'DsAttendeesAndProfiles1
        '
        Me.DsAttendeesAndProfiles1.DataSetName = "dsAttendeesAndProfiles"
        Me.DsAttendeesAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsAttendeesAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AttendeeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetingID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgInd)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FirstName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LastName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Mi)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Prefix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Suffix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1County)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Country)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PhoneDefault)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HomePhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CellPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Ext)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Fax)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Website)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Member)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Prospect)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Employee)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Vendor)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesFT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesPT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NAICSCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SicCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Referredby)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalFormal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalInformal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalMailLabel)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Gender)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SSN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BirthDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC7)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC8)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC9)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC10)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Password)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferedContact)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateInactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CustStatus)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillManually)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferredPaymentMethod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditRating)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DBA)
        '
        'cellColumnManagerRow1AttendeeID
        '
        Me.cellColumnManagerRow1AttendeeID.Initialize("AttendeeID")
        '
        'cellColumnManagerRow1MeetingID
        '
        Me.cellColumnManagerRow1MeetingID.Initialize("MeetingID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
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
        'cellColumnManagerRow1Expr1
        '
        Me.cellColumnManagerRow1Expr1.Initialize("Expr1")
        '
        'cellColumnManagerRow1OrgInd
        '
        Me.cellColumnManagerRow1OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow1OrgName
        '
        Me.cellColumnManagerRow1OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow1FirstName
        '
        Me.cellColumnManagerRow1FirstName.Initialize("FirstName")
        '
        'cellColumnManagerRow1LastName
        '
        Me.cellColumnManagerRow1LastName.Initialize("LastName")
        '
        'cellColumnManagerRow1Mi
        '
        Me.cellColumnManagerRow1Mi.Initialize("Mi")
        '
        'cellColumnManagerRow1Prefix
        '
        Me.cellColumnManagerRow1Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow1Suffix
        '
        Me.cellColumnManagerRow1Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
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
        'cellColumnManagerRow1PhoneDefault
        '
        Me.cellColumnManagerRow1PhoneDefault.Initialize("PhoneDefault")
        '
        'cellColumnManagerRow1HomePhone
        '
        Me.cellColumnManagerRow1HomePhone.Initialize("HomePhone")
        '
        'cellColumnManagerRow1CellPhone
        '
        Me.cellColumnManagerRow1CellPhone.Initialize("CellPhone")
        '
        'cellColumnManagerRow1Ext
        '
        Me.cellColumnManagerRow1Ext.Initialize("Ext")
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
        'cellColumnManagerRow1Member
        '
        Me.cellColumnManagerRow1Member.Initialize("Member")
        '
        'cellColumnManagerRow1Prospect
        '
        Me.cellColumnManagerRow1Prospect.Initialize("Prospect")
        '
        'cellColumnManagerRow1Employee
        '
        Me.cellColumnManagerRow1Employee.Initialize("Employee")
        '
        'cellColumnManagerRow1Vendor
        '
        Me.cellColumnManagerRow1Vendor.Initialize("Vendor")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1EmployeesFT
        '
        Me.cellColumnManagerRow1EmployeesFT.Initialize("EmployeesFT")
        '
        'cellColumnManagerRow1EmployeesPT
        '
        Me.cellColumnManagerRow1EmployeesPT.Initialize("EmployeesPT")
        '
        'cellColumnManagerRow1NAICSCode
        '
        Me.cellColumnManagerRow1NAICSCode.Initialize("NAICSCode")
        '
        'cellColumnManagerRow1SicCode
        '
        Me.cellColumnManagerRow1SicCode.Initialize("SicCode")
        '
        'cellColumnManagerRow1Referredby
        '
        Me.cellColumnManagerRow1Referredby.Initialize("Referredby")
        '
        'cellColumnManagerRow1SalFormal
        '
        Me.cellColumnManagerRow1SalFormal.Initialize("SalFormal")
        '
        'cellColumnManagerRow1SalInformal
        '
        Me.cellColumnManagerRow1SalInformal.Initialize("SalInformal")
        '
        'cellColumnManagerRow1SalMailLabel
        '
        Me.cellColumnManagerRow1SalMailLabel.Initialize("SalMailLabel")
        '
        'cellColumnManagerRow1Sal4
        '
        Me.cellColumnManagerRow1Sal4.Initialize("Sal4")
        '
        'cellColumnManagerRow1Sal5
        '
        Me.cellColumnManagerRow1Sal5.Initialize("Sal5")
        '
        'cellColumnManagerRow1Sal6
        '
        Me.cellColumnManagerRow1Sal6.Initialize("Sal6")
        '
        'cellColumnManagerRow1Gender
        '
        Me.cellColumnManagerRow1Gender.Initialize("Gender")
        '
        'cellColumnManagerRow1SSN
        '
        Me.cellColumnManagerRow1SSN.Initialize("SSN")
        '
        'cellColumnManagerRow1TaxID
        '
        Me.cellColumnManagerRow1TaxID.Initialize("TaxID")
        '
        'cellColumnManagerRow1BirthDate
        '
        Me.cellColumnManagerRow1BirthDate.Initialize("BirthDate")
        '
        'cellColumnManagerRow1Expr2
        '
        Me.cellColumnManagerRow1Expr2.Initialize("Expr2")
        '
        'cellColumnManagerRow1Expr3
        '
        Me.cellColumnManagerRow1Expr3.Initialize("Expr3")
        '
        'cellColumnManagerRow1UC1
        '
        Me.cellColumnManagerRow1UC1.Initialize("UC1")
        '
        'cellColumnManagerRow1UC2
        '
        Me.cellColumnManagerRow1UC2.Initialize("UC2")
        '
        'cellColumnManagerRow1UC3
        '
        Me.cellColumnManagerRow1UC3.Initialize("UC3")
        '
        'cellColumnManagerRow1UC4
        '
        Me.cellColumnManagerRow1UC4.Initialize("UC4")
        '
        'cellColumnManagerRow1UC5
        '
        Me.cellColumnManagerRow1UC5.Initialize("UC5")
        '
        'cellColumnManagerRow1UC6
        '
        Me.cellColumnManagerRow1UC6.Initialize("UC6")
        '
        'cellColumnManagerRow1UC7
        '
        Me.cellColumnManagerRow1UC7.Initialize("UC7")
        '
        'cellColumnManagerRow1UC8
        '
        Me.cellColumnManagerRow1UC8.Initialize("UC8")
        '
        'cellColumnManagerRow1UC9
        '
        Me.cellColumnManagerRow1UC9.Initialize("UC9")
        '
        'cellColumnManagerRow1UC10
        '
        Me.cellColumnManagerRow1UC10.Initialize("UC10")
        '
        'cellColumnManagerRow1UserName
        '
        Me.cellColumnManagerRow1UserName.Initialize("UserName")
        '
        'cellColumnManagerRow1Password
        '
        Me.cellColumnManagerRow1Password.Initialize("Password")
        '
        'cellColumnManagerRow1PreferedContact
        '
        Me.cellColumnManagerRow1PreferedContact.Initialize("PreferedContact")
        '
        'cellColumnManagerRow1Inactive
        '
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        '
        'cellColumnManagerRow1DateInactive
        '
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow1CustStatus
        '
        Me.cellColumnManagerRow1CustStatus.Initialize("CustStatus")
        '
        'cellColumnManagerRow1SoldBy
        '
        Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1BillManually
        '
        Me.cellColumnManagerRow1BillManually.Initialize("BillManually")
        '
        'cellColumnManagerRow1PreferredPaymentMethod
        '
        Me.cellColumnManagerRow1PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'cellColumnManagerRow1CreditRating
        '
        Me.cellColumnManagerRow1CreditRating.Initialize("CreditRating")
        '
        'cellColumnManagerRow1DBA
        '
        Me.cellColumnManagerRow1DBA.Initialize("DBA")
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(732, 178)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 29
        '
        'cmdNewAttendee
        '
        Me.cmdNewAttendee.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewAttendee.Location = New System.Drawing.Point(3, 154)
        Me.cmdNewAttendee.Name = "cmdNewAttendee"
        Me.cmdNewAttendee.Size = New System.Drawing.Size(181, 23)
        Me.cmdNewAttendee.TabIndex = 2
        Me.cmdNewAttendee.Text = "Add Selected Attendees"
        '
        'daCommitteeMembersAndProfiles
        '
        Me.daCommitteeMembersAndProfiles.SelectCommand = Me.SqlSelectCommand2
        Me.daCommitteeMembersAndProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMember", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommitteeMemberID", "CommitteeMemberID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = resources.GetString("SqlSelectCommand2.CommandText")
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'daAttendeesAndProfiles
        '
        Me.daAttendeesAndProfiles.SelectCommand = Me.SqlSelectCommand1
        Me.daAttendeesAndProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMeetingAttendee", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AttendeeID", "AttendeeID"), New System.Data.Common.DataColumnMapping("MeetingID", "MeetingID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("ProfileId1", "ProfileId1"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Mi", "Mi"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("PhoneDefault", "PhoneDefault"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("CellPhone", "CellPhone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Website", "Website"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("Prospect", "Prospect"), New System.Data.Common.DataColumnMapping("Employee", "Employee"), New System.Data.Common.DataColumnMapping("Vendor", "Vendor"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("EmployeesFT", "EmployeesFT"), New System.Data.Common.DataColumnMapping("EmployeesPT", "EmployeesPT"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("SicCode", "SicCode"), New System.Data.Common.DataColumnMapping("Referredby", "Referredby"), New System.Data.Common.DataColumnMapping("SalFormal", "SalFormal"), New System.Data.Common.DataColumnMapping("SalInformal", "SalInformal"), New System.Data.Common.DataColumnMapping("SalMailLabel", "SalMailLabel"), New System.Data.Common.DataColumnMapping("Sal4", "Sal4"), New System.Data.Common.DataColumnMapping("Sal5", "Sal5"), New System.Data.Common.DataColumnMapping("Sal6", "Sal6"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("TaxID", "TaxID"), New System.Data.Common.DataColumnMapping("BirthDate", "BirthDate"), New System.Data.Common.DataColumnMapping("DateCreated1", "DateCreated1"), New System.Data.Common.DataColumnMapping("DateChanged1", "DateChanged1"), New System.Data.Common.DataColumnMapping("UC1", "UC1"), New System.Data.Common.DataColumnMapping("UC2", "UC2"), New System.Data.Common.DataColumnMapping("UC3", "UC3"), New System.Data.Common.DataColumnMapping("UC4", "UC4"), New System.Data.Common.DataColumnMapping("UC5", "UC5"), New System.Data.Common.DataColumnMapping("UC6", "UC6"), New System.Data.Common.DataColumnMapping("UC7", "UC7"), New System.Data.Common.DataColumnMapping("UC8", "UC8"), New System.Data.Common.DataColumnMapping("UC9", "UC9"), New System.Data.Common.DataColumnMapping("UC10", "UC10"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("PreferedContact", "PreferedContact"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("CustStatus", "CustStatus"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("PreferredPaymentMethod", "PreferredPaymentMethod"), New System.Data.Common.DataColumnMapping("CreditRating", "CreditRating"), New System.Data.Common.DataColumnMapping("DBA", "DBA")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(520, 24)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(16, 22)
        Me.txtSQL.TabIndex = 120
        Me.txtSQL.Visible = False
        '
        'lblMeetingID
        '
        Me.lblMeetingID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMeetingID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommitteeMeetings1, "CommitteeMeeting.MeetingID", True))
        Me.lblMeetingID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeetingID.Location = New System.Drawing.Point(648, 32)
        Me.lblMeetingID.Name = "lblMeetingID"
        Me.lblMeetingID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingID.TabIndex = 119
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(554, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 118
        Me.Label7.Text = "Meeting ID"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 114
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(59, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 117
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(177, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 115
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(118, 0)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(60, 25)
        Me.cmdLookup.TabIndex = 116
        Me.cmdLookup.Text = "Search"
        '
        'ddProfileNavigator
        '
        Me.ddProfileNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddProfileNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProfileNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddProfileNavigator.DataSource = Me.DsCommitteeMeetings1
        Me.ddProfileNavigator.DisplayMember = "CommitteeMeeting.Title"
        Me.ddProfileNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddProfileNavigator.Location = New System.Drawing.Point(237, 0)
        Me.ddProfileNavigator.MaxDropDownItems = 25
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        Me.ddProfileNavigator.Size = New System.Drawing.Size(369, 24)
        Me.ddProfileNavigator.TabIndex = 113
        Me.ddProfileNavigator.ValueMember = "CommitteeMeeting.MeetingID"
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(728, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 112
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(688, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 111
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(648, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 110
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(608, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 109
        Me.cmdFirst.Text = "<<"
        '
        'daCommitteeMeetings
        '
        Me.daCommitteeMeetings.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCommitteeMeetings.InsertCommand = Me.SqlInsertCommand1
        Me.daCommitteeMeetings.SelectCommand = Me.SqlSelectCommand3
        Me.daCommitteeMeetings.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMeeting", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MeetingID", "MeetingID"), New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Purpose", "Purpose"), New System.Data.Common.DataColumnMapping("MeetingDate", "MeetingDate"), New System.Data.Common.DataColumnMapping("MeetingTime", "MeetingTime"), New System.Data.Common.DataColumnMapping("MeetingAgenda", "MeetingAgenda"), New System.Data.Common.DataColumnMapping("MeetingMinutes", "MeetingMinutes"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("MeetingAddress1", "MeetingAddress1"), New System.Data.Common.DataColumnMapping("MeetingAddress2", "MeetingAddress2"), New System.Data.Common.DataColumnMapping("MeetingCity", "MeetingCity"), New System.Data.Common.DataColumnMapping("MeetingState", "MeetingState"), New System.Data.Common.DataColumnMapping("MeetingZip", "MeetingZip"), New System.Data.Common.DataColumnMapping("MeetingZipExt", "MeetingZipExt"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daCommitteeMeetings.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_MeetingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingState", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZip", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Purpose", System.Data.SqlDbType.NVarChar, 1073741823, "Purpose"), New System.Data.SqlClient.SqlParameter("@MeetingDate", System.Data.SqlDbType.DateTime, 8, "MeetingDate"), New System.Data.SqlClient.SqlParameter("@MeetingTime", System.Data.SqlDbType.NVarChar, 50, "MeetingTime"), New System.Data.SqlClient.SqlParameter("@MeetingAgenda", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingAgenda"), New System.Data.SqlClient.SqlParameter("@MeetingMinutes", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingMinutes"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress1"), New System.Data.SqlClient.SqlParameter("@MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress2"), New System.Data.SqlClient.SqlParameter("@MeetingCity", System.Data.SqlDbType.NVarChar, 100, "MeetingCity"), New System.Data.SqlClient.SqlParameter("@MeetingState", System.Data.SqlDbType.NVarChar, 10, "MeetingState"), New System.Data.SqlClient.SqlParameter("@MeetingZip", System.Data.SqlDbType.NVarChar, 10, "MeetingZip"), New System.Data.SqlClient.SqlParameter("@MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetingZipExt"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Purpose", System.Data.SqlDbType.NVarChar, 1073741823, "Purpose"), New System.Data.SqlClient.SqlParameter("@MeetingDate", System.Data.SqlDbType.DateTime, 8, "MeetingDate"), New System.Data.SqlClient.SqlParameter("@MeetingTime", System.Data.SqlDbType.NVarChar, 50, "MeetingTime"), New System.Data.SqlClient.SqlParameter("@MeetingAgenda", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingAgenda"), New System.Data.SqlClient.SqlParameter("@MeetingMinutes", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingMinutes"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress1"), New System.Data.SqlClient.SqlParameter("@MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress2"), New System.Data.SqlClient.SqlParameter("@MeetingCity", System.Data.SqlDbType.NVarChar, 100, "MeetingCity"), New System.Data.SqlClient.SqlParameter("@MeetingState", System.Data.SqlDbType.NVarChar, 10, "MeetingState"), New System.Data.SqlClient.SqlParameter("@MeetingZip", System.Data.SqlDbType.NVarChar, 10, "MeetingZip"), New System.Data.SqlClient.SqlParameter("@MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetingZipExt"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_MeetingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingState", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZip", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@MeetingID", System.Data.SqlDbType.Int, 4, "MeetingID")})
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete Selected Attendee(s)"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Select All"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Deselect All"
        '
        'frmCommitteeMeetingMain
        '
        Me.ClientSize = New System.Drawing.Size(772, 554)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.lblMeetingID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.ddProfileNavigator)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCommitteeMeetingMain"
        Me.Text = "Committee Meetings"
        CType(Me.DsCommitteeMeetings1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgSelectAttendees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCommitteeMembersAndProfiles2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAttendees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAttendeesAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
