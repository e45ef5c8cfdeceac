Partial Class frmProfilesMainContacts
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainContacts))
        Me.mnuSalesOpportunity = New System.Windows.Forms.ContextMenu()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem67 = New System.Windows.Forms.MenuItem()
        Me.MenuItem68 = New System.Windows.Forms.MenuItem()
        Me.DsProfileSalesOpportunity1 = New Belbenix.dsProfileSalesOpportunity()
        Me.mnuContacts = New System.Windows.Forms.ContextMenu()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.DsContacts1 = New Belbenix.dsContacts()
        Me.daContacts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblContactsTitle = New System.Windows.Forms.Label()
        Me.txtTotalContacts = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdExcelContacts = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.dteNextContact = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.dgContacts = New Xceed.Grid.GridControl()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.GroupByRow7 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.dteContactStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.dteContactEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdContactRefresh = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lnkProposal = New System.Windows.Forms.LinkLabel()
        Me.dgSalesOpportunities = New Xceed.Grid.GridControl()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.GroupByRow8 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow6 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdExcelSalesOpportunity = New System.Windows.Forms.Button()
        Me.colContactId = New Xceed.Grid.DataBoundColumn()
        Me.colProfileId = New Xceed.Grid.DataBoundColumn()
        Me.colContactDate = New Xceed.Grid.DataBoundColumn()
        Me.colContactType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colReminderDate = New Xceed.Grid.DataBoundColumn()
        Me.colTalkedWith = New Xceed.Grid.DataBoundColumn()
        Me.colContactee = New Xceed.Grid.DataBoundColumn()
        Me.colContacteeUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colSubject = New Xceed.Grid.DataBoundColumn()
        Me.colHours = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colMessageID = New Xceed.Grid.DataBoundColumn()
        Me.colSalesID = New Xceed.Grid.DataBoundColumn()
        Me.colTaskID = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate3ContactId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ProfileId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ContactDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ContactType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ReminderDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3TalkedWith = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Contactee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ContacteeUserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Hours = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3MessageID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3SalesID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3TaskID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ProjectID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow5ContactId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ProfileId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ContactDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ContactType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ReminderDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5TalkedWith = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Contactee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ContacteeUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Hours = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5MessageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5SalesID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5TaskID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colWorkingWithASF = New Xceed.Grid.DataBoundColumn()
        Me.colReferredByASF = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colSalesID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colWorkingWithProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colReferredByProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colProbability = New Xceed.Grid.DataBoundColumn()
        Me.colEsitmatedClose = New Xceed.Grid.DataBoundColumn()
        Me.colEstimatedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colClosed = New Xceed.Grid.DataBoundColumn()
        Me.colClosedDate = New Xceed.Grid.DataBoundColumn()
        Me.colExpired = New Xceed.Grid.DataBoundColumn()
        Me.colExpireDate = New Xceed.Grid.DataBoundColumn()
        Me.colActualAmount = New Xceed.Grid.DataBoundColumn()
        Me.colSource = New Xceed.Grid.DataBoundColumn()
        Me.colLost = New Xceed.Grid.DataBoundColumn()
        Me.colLostDate = New Xceed.Grid.DataBoundColumn()
        Me.colLostReason = New Xceed.Grid.DataBoundColumn()
        Me.colStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colCreatedBy = New Xceed.Grid.DataBoundColumn()
        Me.colLastChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colLastChangeDate = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate4ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4WorkingWithASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ReferredByASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4UserName3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4SalesID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4WorkingWithProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ReferredByProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Probability = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4EsitmatedClose = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4EstimatedAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Closed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ClosedDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Expired = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ExpireDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ActualAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Source = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Lost = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4LostDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4LostReason = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Started = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4DateStarted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CreatedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4LastChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4LastChangeDate = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow6ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6WorkingWithASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ReferredByASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6SalesID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6WorkingWithProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ReferredByProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Probability = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6EsitmatedClose = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6EstimatedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ClosedDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Expired = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ExpireDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6ActualAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Source = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Lost = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6LostDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6LostReason = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6CreatedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6LastChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6LastChangeDate = New Xceed.Grid.ColumnManagerCell()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        CType(Me.DsProfileSalesOpportunity1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsContacts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.dgSalesOpportunities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuSalesOpportunity
        '
        Me.mnuSalesOpportunity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14, Me.MenuItem16, Me.MenuItem39, Me.MenuItem40, Me.MenuItem67, Me.MenuItem68})
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Text = "New Sales Opportunity"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "View Selected Sales Opportunity(s)"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 2
        Me.MenuItem39.Text = "-"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 3
        Me.MenuItem40.Text = "New Contact For The Selected Sales Opportunity"
        '
        'MenuItem67
        '
        Me.MenuItem67.Index = 4
        Me.MenuItem67.Text = "-"
        '
        'MenuItem68
        '
        Me.MenuItem68.Index = 5
        Me.MenuItem68.Text = "Update Selected Sales Opp(s) Estimated Close Date"
        '
        'DsProfileSalesOpportunity1
        '
        Me.DsProfileSalesOpportunity1.DataSetName = "dsProfileSalesOpportunity"
        Me.DsProfileSalesOpportunity1.EnforceConstraints = False
        Me.DsProfileSalesOpportunity1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileSalesOpportunity1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'mnuContacts
        '
        Me.mnuContacts.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem18})
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 0
        Me.MenuItem17.Text = "New Contact"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "View Selected Contacts"
        '
        'DsContacts1
        '
        Me.DsContacts1.DataSetName = "dsContacts"
        Me.DsContacts1.EnforceConstraints = False
        Me.DsContacts1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsContacts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daContacts
        '
        Me.daContacts.DeleteCommand = Me.SqlDeleteCommand2
        Me.daContacts.InsertCommand = Me.SqlInsertCommand2
        Me.daContacts.SelectCommand = Me.SqlSelectCommand2
        Me.daContacts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contact", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContactId", "ContactId"), New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("ContactDate", "ContactDate"), New System.Data.Common.DataColumnMapping("ContactType", "ContactType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ReminderDate", "ReminderDate"), New System.Data.Common.DataColumnMapping("TalkedWith", "TalkedWith"), New System.Data.Common.DataColumnMapping("Contactee", "Contactee"), New System.Data.Common.DataColumnMapping("ContacteeUserNum", "ContacteeUserNum"), New System.Data.Common.DataColumnMapping("Subject", "Subject")})})
        Me.daContacts.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ContactId", System.Data.SqlDbType.[Decimal], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Contactee", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContacteeUserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReminderDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Subject", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_TalkedWith", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId"), New System.Data.SqlClient.SqlParameter("@ContactDate", System.Data.SqlDbType.DateTime, 8, "ContactDate"), New System.Data.SqlClient.SqlParameter("@ContactType", System.Data.SqlDbType.NVarChar, 50, "ContactType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ReminderDate", System.Data.SqlDbType.DateTime, 8, "ReminderDate"), New System.Data.SqlClient.SqlParameter("@TalkedWith", System.Data.SqlDbType.NVarChar, 150, "TalkedWith"), New System.Data.SqlClient.SqlParameter("@Contactee", System.Data.SqlDbType.NVarChar, 150, "Contactee"), New System.Data.SqlClient.SqlParameter("@ContacteeUserNum", System.Data.SqlDbType.Int, 4, "ContacteeUserNum"), New System.Data.SqlClient.SqlParameter("@Subject", System.Data.SqlDbType.NVarChar, 254, "Subject")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT ContactId, ProfileId, ContactDate, ContactType, Descr, DateCreated, DateC" &
    "hanged, ReminderDate, TalkedWith, Contactee, ContacteeUserNum, Subject FROM Con" &
    "tact"
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId"), New System.Data.SqlClient.SqlParameter("@ContactDate", System.Data.SqlDbType.DateTime, 8, "ContactDate"), New System.Data.SqlClient.SqlParameter("@ContactType", System.Data.SqlDbType.NVarChar, 50, "ContactType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ReminderDate", System.Data.SqlDbType.DateTime, 8, "ReminderDate"), New System.Data.SqlClient.SqlParameter("@TalkedWith", System.Data.SqlDbType.NVarChar, 150, "TalkedWith"), New System.Data.SqlClient.SqlParameter("@Contactee", System.Data.SqlDbType.NVarChar, 150, "Contactee"), New System.Data.SqlClient.SqlParameter("@ContacteeUserNum", System.Data.SqlDbType.Int, 4, "ContacteeUserNum"), New System.Data.SqlClient.SqlParameter("@Subject", System.Data.SqlDbType.NVarChar, 254, "Subject"), New System.Data.SqlClient.SqlParameter("@Original_ContactId", System.Data.SqlDbType.[Decimal], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Contactee", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contactee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContacteeUserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContacteeUserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReminderDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReminderDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Subject", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_TalkedWith", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TalkedWith", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ContactId", System.Data.SqlDbType.[Decimal], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "ContactId", System.Data.DataRowVersion.Current, Nothing)})
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label58)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dteNextContact)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblContactsTitle)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTotalContacts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdExcelContacts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label57)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgContacts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkProposal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgSalesOpportunities)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdExcelSalesOpportunity)
        Me.SplitContainer1.Size = New System.Drawing.Size(909, 454)
        Me.SplitContainer1.SplitterDistance = 287
        Me.SplitContainer1.TabIndex = 80
        '
        'lblContactsTitle
        '
        Me.lblContactsTitle.AutoSize = True
        Me.lblContactsTitle.Location = New System.Drawing.Point(4, 43)
        Me.lblContactsTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContactsTitle.Name = "lblContactsTitle"
        Me.lblContactsTitle.Size = New System.Drawing.Size(169, 13)
        Me.lblContactsTitle.TabIndex = 21
        Me.lblContactsTitle.Text = "PROFILE'S CONTACT HISTORY:"
        '
        'txtTotalContacts
        '
        Me.txtTotalContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalContacts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalContacts.Location = New System.Drawing.Point(769, 58)
        Me.txtTotalContacts.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTotalContacts.Name = "txtTotalContacts"
        Me.txtTotalContacts.ReadOnly = True
        Me.txtTotalContacts.Size = New System.Drawing.Size(108, 20)
        Me.txtTotalContacts.TabIndex = 25
        Me.txtTotalContacts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(671, 58)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Total Contacts"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdExcelContacts
        '
        Me.cmdExcelContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelContacts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelContacts.Image = CType(resources.GetObject("cmdExcelContacts.Image"), System.Drawing.Image)
        Me.cmdExcelContacts.Location = New System.Drawing.Point(882, 59)
        Me.cmdExcelContacts.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelContacts.Name = "cmdExcelContacts"
        Me.cmdExcelContacts.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelContacts.TabIndex = 27
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(650, 31)
        Me.Label58.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(95, 13)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Next Contact Date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dteNextContact
        '
        Me.dteNextContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteNextContact.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteNextContact.Location = New System.Drawing.Point(789, 31)
        Me.dteNextContact.Margin = New System.Windows.Forms.Padding(2, 0, 2, 3)
        Me.dteNextContact.Name = "dteNextContact"
        Me.dteNextContact.Size = New System.Drawing.Size(103, 20)
        Me.dteNextContact.TabIndex = 43
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(4, 65)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(195, 13)
        Me.Label57.TabIndex = 41
        Me.Label57.Text = "RIGHT CLICK TO ADD/EDIT/DELETE"
        '
        'dgContacts
        '
        Me.dgContacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgContacts.Columns.Add(Me.colContactId)
        Me.dgContacts.Columns.Add(Me.colProfileId)
        Me.dgContacts.Columns.Add(Me.colContactDate)
        Me.dgContacts.Columns.Add(Me.colContactType)
        Me.dgContacts.Columns.Add(Me.colDescr)
        Me.dgContacts.Columns.Add(Me.colDateCreated)
        Me.dgContacts.Columns.Add(Me.colDateChanged)
        Me.dgContacts.Columns.Add(Me.colReminderDate)
        Me.dgContacts.Columns.Add(Me.colTalkedWith)
        Me.dgContacts.Columns.Add(Me.colContactee)
        Me.dgContacts.Columns.Add(Me.colContacteeUserNum)
        Me.dgContacts.Columns.Add(Me.colSubject)
        Me.dgContacts.Columns.Add(Me.colHours)
        Me.dgContacts.Columns.Add(Me.colChangedBy)
        Me.dgContacts.Columns.Add(Me.colMessageID)
        Me.dgContacts.Columns.Add(Me.colSalesID)
        Me.dgContacts.Columns.Add(Me.colTaskID)
        Me.dgContacts.Columns.Add(Me.colIsPublic)
        Me.dgContacts.Columns.Add(Me.colProjectID)
        Me.dgContacts.ContextMenu = Me.mnuContacts
        Me.dgContacts.DataMember = "Contact"
        Me.dgContacts.DataRowTemplate = Me.dataRowTemplate3
        Me.dgContacts.DataSource = Me.DsContacts1
        Me.dgContacts.FixedHeaderRows.Add(Me.GroupByRow7)
        Me.dgContacts.FixedHeaderRows.Add(Me.ColumnManagerRow5)
        Me.dgContacts.Location = New System.Drawing.Point(4, 82)
        Me.dgContacts.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgContacts.Name = "dgContacts"
        Me.dgContacts.ReadOnly = True
        Me.dgContacts.Size = New System.Drawing.Size(902, 198)
        Me.dgContacts.TabIndex = 33
        '
        'GroupByRow7
        '
        Me.GroupByRow7.BackColor = System.Drawing.SystemColors.Control
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdContactRefresh)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(471, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(431, 32)
        Me.FlowLayoutPanel1.TabIndex = 46
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.Controls.Add(Me.Label29)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(131, 18)
        Me.FlowLayoutPanel3.TabIndex = 34
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(2, 5)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Show Contacts Between:"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.dteContactStartDate)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label30)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(140, 3)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(137, 26)
        Me.FlowLayoutPanel2.TabIndex = 33
        '
        'dteContactStartDate
        '
        Me.dteContactStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteContactStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteContactStartDate.Location = New System.Drawing.Point(2, 3)
        Me.dteContactStartDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 3)
        Me.dteContactStartDate.Name = "dteContactStartDate"
        Me.dteContactStartDate.Size = New System.Drawing.Size(103, 20)
        Me.dteContactStartDate.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(109, 5)
        Me.Label30.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "And"
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.Controls.Add(Me.dteContactEndDate)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(283, 3)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(107, 26)
        Me.FlowLayoutPanel4.TabIndex = 35
        '
        'dteContactEndDate
        '
        Me.dteContactEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteContactEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteContactEndDate.Location = New System.Drawing.Point(2, 3)
        Me.dteContactEndDate.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.dteContactEndDate.Name = "dteContactEndDate"
        Me.dteContactEndDate.Size = New System.Drawing.Size(103, 20)
        Me.dteContactEndDate.TabIndex = 29
        '
        'cmdContactRefresh
        '
        Me.cmdContactRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdContactRefresh.Location = New System.Drawing.Point(395, 3)
        Me.cmdContactRefresh.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.cmdContactRefresh.Name = "cmdContactRefresh"
        Me.cmdContactRefresh.Size = New System.Drawing.Size(67, 23)
        Me.cmdContactRefresh.TabIndex = 30
        Me.cmdContactRefresh.Text = "Refresh"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 9)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(135, 13)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "SALES OPPORTUNITIES:"
        '
        'lnkProposal
        '
        Me.lnkProposal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkProposal.AutoSize = True
        Me.lnkProposal.Location = New System.Drawing.Point(723, 7)
        Me.lnkProposal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lnkProposal.Name = "lnkProposal"
        Me.lnkProposal.Size = New System.Drawing.Size(106, 13)
        Me.lnkProposal.TabIndex = 78
        Me.lnkProposal.TabStop = True
        Me.lnkProposal.Text = "Run Proposal Report"
        '
        'cmdExcelSalesOpportunity
        '
        Me.cmdExcelSalesOpportunity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelSalesOpportunity.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelSalesOpportunity.Image = CType(resources.GetObject("cmdExcelSalesOpportunity.Image"), System.Drawing.Image)
        Me.cmdExcelSalesOpportunity.Location = New System.Drawing.Point(879, 6)
        Me.cmdExcelSalesOpportunity.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelSalesOpportunity.Name = "cmdExcelSalesOpportunity"
        Me.cmdExcelSalesOpportunity.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelSalesOpportunity.TabIndex = 36
        '
        'colContactId
        '
        Me.colContactId.Title = "ContactId"
        Me.colContactId.VisibleIndex = 5
        Me.colContactId.Initialize("ContactId")
        '
        'colProfileId
        '
        Me.colProfileId.Title = "ProfileId"
        Me.colProfileId.VisibleIndex = 6
        Me.colProfileId.Initialize("ProfileId")
        '
        'colContactDate
        '
        Me.colContactDate.FormatSpecifier = "d"
        Me.colContactDate.Title = "Contact Date"
        Me.colContactDate.VisibleIndex = 0
        Me.colContactDate.Width = 121
        Me.colContactDate.Initialize("ContactDate")
        '
        'colContactType
        '
        Me.colContactType.Title = "Contact Type"
        Me.colContactType.VisibleIndex = 1
        Me.colContactType.Width = 131
        Me.colContactType.Initialize("ContactType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 3
        Me.colDescr.Width = 396
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 7
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 8
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colReminderDate
        '
        Me.colReminderDate.FormatSpecifier = "d"
        Me.colReminderDate.Title = "Reminder Date"
        Me.colReminderDate.VisibleIndex = 9
        Me.colReminderDate.Initialize("ReminderDate")
        '
        'colTalkedWith
        '
        Me.colTalkedWith.Title = "Talked With"
        Me.colTalkedWith.VisibleIndex = 4
        Me.colTalkedWith.Width = 115
        Me.colTalkedWith.Initialize("TalkedWith")
        '
        'colContactee
        '
        Me.colContactee.Title = "Contactee"
        Me.colContactee.VisibleIndex = 10
        Me.colContactee.Width = 115
        Me.colContactee.Initialize("Contactee")
        '
        'colContacteeUserNum
        '
        Me.colContacteeUserNum.Title = "ContacteeUserNum"
        Me.colContacteeUserNum.Visible = False
        Me.colContacteeUserNum.VisibleIndex = 11
        Me.colContacteeUserNum.Width = 98
        Me.colContacteeUserNum.Initialize("ContacteeUserNum")
        '
        'colSubject
        '
        Me.colSubject.Title = "Subject"
        Me.colSubject.VisibleIndex = 2
        Me.colSubject.Width = 190
        Me.colSubject.Initialize("Subject")
        '
        'colHours
        '
        Me.colHours.Title = "Hours"
        Me.colHours.VisibleIndex = 12
        Me.colHours.Initialize("Hours")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 13
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colMessageID
        '
        Me.colMessageID.Title = "MessageID"
        Me.colMessageID.VisibleIndex = 14
        Me.colMessageID.Initialize("MessageID")
        '
        'colSalesID
        '
        Me.colSalesID.Title = "SalesID"
        Me.colSalesID.VisibleIndex = 15
        Me.colSalesID.Initialize("SalesID")
        '
        'colTaskID
        '
        Me.colTaskID.Title = "TaskID"
        Me.colTaskID.VisibleIndex = 16
        Me.colTaskID.Initialize("TaskID")
        '
        'colIsPublic
        '
        Me.colIsPublic.Title = "IsPublic"
        Me.colIsPublic.VisibleIndex = 17
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colProjectID
        '
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.VisibleIndex = 18
        Me.colProjectID.Initialize("ProjectID")
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContactId)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ProfileId)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContactDate)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContactType)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Descr)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3DateCreated)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3DateChanged)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ReminderDate)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3TalkedWith)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Contactee)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ContacteeUserNum)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Subject)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Hours)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ChangedBy)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3MessageID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3SalesID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3TaskID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3IsPublic)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ProjectID)
        '
        'celldataRowTemplate3ContactId
        '
        Me.celldataRowTemplate3ContactId.Initialize("ContactId")
        '
        'celldataRowTemplate3ProfileId
        '
        Me.celldataRowTemplate3ProfileId.Initialize("ProfileId")
        '
        'celldataRowTemplate3ContactDate
        '
        Me.celldataRowTemplate3ContactDate.Initialize("ContactDate")
        '
        'celldataRowTemplate3ContactType
        '
        Me.celldataRowTemplate3ContactType.Initialize("ContactType")
        '
        'celldataRowTemplate3Descr
        '
        Me.celldataRowTemplate3Descr.Initialize("Descr")
        '
        'celldataRowTemplate3DateCreated
        '
        Me.celldataRowTemplate3DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate3DateChanged
        '
        Me.celldataRowTemplate3DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate3ReminderDate
        '
        Me.celldataRowTemplate3ReminderDate.Initialize("ReminderDate")
        '
        'celldataRowTemplate3TalkedWith
        '
        Me.celldataRowTemplate3TalkedWith.Initialize("TalkedWith")
        '
        'celldataRowTemplate3Contactee
        '
        Me.celldataRowTemplate3Contactee.Initialize("Contactee")
        '
        'celldataRowTemplate3ContacteeUserNum
        '
        Me.celldataRowTemplate3ContacteeUserNum.Initialize("ContacteeUserNum")
        '
        'celldataRowTemplate3Subject
        '
        Me.celldataRowTemplate3Subject.Initialize("Subject")
        '
        'celldataRowTemplate3Hours
        '
        Me.celldataRowTemplate3Hours.Initialize("Hours")
        '
        'celldataRowTemplate3ChangedBy
        '
        Me.celldataRowTemplate3ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate3MessageID
        '
        Me.celldataRowTemplate3MessageID.Initialize("MessageID")
        '
        'celldataRowTemplate3SalesID
        '
        Me.celldataRowTemplate3SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate3TaskID
        '
        Me.celldataRowTemplate3TaskID.Initialize("TaskID")
        '
        'celldataRowTemplate3IsPublic
        '
        Me.celldataRowTemplate3IsPublic.Initialize("IsPublic")
        '
        'celldataRowTemplate3ProjectID
        '
        Me.celldataRowTemplate3ProjectID.Initialize("ProjectID")
        '
        'GroupByRow7
        '
        Me.GroupByRow7.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ContactId)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ProfileId)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ContactDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ContactType)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Descr)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5DateCreated)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5DateChanged)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ReminderDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5TalkedWith)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Contactee)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ContacteeUserNum)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Subject)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Hours)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ChangedBy)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5MessageID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5SalesID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5TaskID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5IsPublic)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ProjectID)
        '
        'cellColumnManagerRow5ContactId
        '
        Me.cellColumnManagerRow5ContactId.Initialize("ContactId")
        '
        'cellColumnManagerRow5ProfileId
        '
        Me.cellColumnManagerRow5ProfileId.Initialize("ProfileId")
        '
        'cellColumnManagerRow5ContactDate
        '
        Me.cellColumnManagerRow5ContactDate.Initialize("ContactDate")
        '
        'cellColumnManagerRow5ContactType
        '
        Me.cellColumnManagerRow5ContactType.Initialize("ContactType")
        '
        'cellColumnManagerRow5Descr
        '
        Me.cellColumnManagerRow5Descr.Initialize("Descr")
        '
        'cellColumnManagerRow5DateCreated
        '
        Me.cellColumnManagerRow5DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow5DateChanged
        '
        Me.cellColumnManagerRow5DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow5ReminderDate
        '
        Me.cellColumnManagerRow5ReminderDate.Initialize("ReminderDate")
        '
        'cellColumnManagerRow5TalkedWith
        '
        Me.cellColumnManagerRow5TalkedWith.Initialize("TalkedWith")
        '
        'cellColumnManagerRow5Contactee
        '
        Me.cellColumnManagerRow5Contactee.Initialize("Contactee")
        '
        'cellColumnManagerRow5ContacteeUserNum
        '
        Me.cellColumnManagerRow5ContacteeUserNum.Initialize("ContacteeUserNum")
        '
        'cellColumnManagerRow5Subject
        '
        Me.cellColumnManagerRow5Subject.Initialize("Subject")
        '
        'cellColumnManagerRow5Hours
        '
        Me.cellColumnManagerRow5Hours.Initialize("Hours")
        '
        'cellColumnManagerRow5ChangedBy
        '
        Me.cellColumnManagerRow5ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow5MessageID
        '
        Me.cellColumnManagerRow5MessageID.Initialize("MessageID")
        '
        'cellColumnManagerRow5SalesID
        '
        Me.cellColumnManagerRow5SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow5TaskID
        '
        Me.cellColumnManagerRow5TaskID.Initialize("TaskID")
        '
        'cellColumnManagerRow5IsPublic
        '
        Me.cellColumnManagerRow5IsPublic.Initialize("IsPublic")
        '
        'cellColumnManagerRow5ProjectID
        '
        Me.cellColumnManagerRow5ProjectID.Initialize("ProjectID")
        '
        'dgSalesOpportunities
        '
        Me.dgSalesOpportunities.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgSalesOpportunities.Columns.Add(Me.colItemName)
        Me.dgSalesOpportunities.Columns.Add(Me.colWorkingWithASF)
        Me.dgSalesOpportunities.Columns.Add(Me.colReferredByASF)
        Me.dgSalesOpportunities.Columns.Add(Me.colUserName)
        Me.dgSalesOpportunities.Columns.Add(Me.colSalesID1)
        Me.dgSalesOpportunities.Columns.Add(Me.colProfileID1)
        Me.dgSalesOpportunities.Columns.Add(Me.colWorkingWithProfileID)
        Me.dgSalesOpportunities.Columns.Add(Me.colReferredByProfileID)
        Me.dgSalesOpportunities.Columns.Add(Me.colItemNum)
        Me.dgSalesOpportunities.Columns.Add(Me.colProbability)
        Me.dgSalesOpportunities.Columns.Add(Me.colEsitmatedClose)
        Me.dgSalesOpportunities.Columns.Add(Me.colEstimatedAmount)
        Me.dgSalesOpportunities.Columns.Add(Me.colDescr1)
        Me.dgSalesOpportunities.Columns.Add(Me.colAssignedTo)
        Me.dgSalesOpportunities.Columns.Add(Me.colClosed)
        Me.dgSalesOpportunities.Columns.Add(Me.colClosedDate)
        Me.dgSalesOpportunities.Columns.Add(Me.colExpired)
        Me.dgSalesOpportunities.Columns.Add(Me.colExpireDate)
        Me.dgSalesOpportunities.Columns.Add(Me.colActualAmount)
        Me.dgSalesOpportunities.Columns.Add(Me.colSource)
        Me.dgSalesOpportunities.Columns.Add(Me.colLost)
        Me.dgSalesOpportunities.Columns.Add(Me.colLostDate)
        Me.dgSalesOpportunities.Columns.Add(Me.colLostReason)
        Me.dgSalesOpportunities.Columns.Add(Me.colStarted)
        Me.dgSalesOpportunities.Columns.Add(Me.colDateStarted)
        Me.dgSalesOpportunities.Columns.Add(Me.colDateCreated1)
        Me.dgSalesOpportunities.Columns.Add(Me.colDateChanged1)
        Me.dgSalesOpportunities.Columns.Add(Me.colCreatedBy)
        Me.dgSalesOpportunities.Columns.Add(Me.colLastChangedBy)
        Me.dgSalesOpportunities.Columns.Add(Me.colLastChangeDate)
        Me.dgSalesOpportunities.ContextMenu = Me.mnuSalesOpportunity
        Me.dgSalesOpportunities.DataMember = "SalesOpportunity"
        Me.dgSalesOpportunities.DataRowTemplate = Me.dataRowTemplate4
        Me.dgSalesOpportunities.DataSource = Me.DsProfileSalesOpportunity1
        Me.dgSalesOpportunities.FixedHeaderRows.Add(Me.GroupByRow8)
        Me.dgSalesOpportunities.FixedHeaderRows.Add(Me.ColumnManagerRow6)
        Me.dgSalesOpportunities.Location = New System.Drawing.Point(2, 31)
        Me.dgSalesOpportunities.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgSalesOpportunities.Name = "dgSalesOpportunities"
        Me.dgSalesOpportunities.ReadOnly = True
        Me.dgSalesOpportunities.Size = New System.Drawing.Size(902, 123)
        Me.dgSalesOpportunities.TabIndex = 35
        '
        'colItemName
        '
        Me.colItemName.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 5
        Me.colItemName.Width = 211
        Me.colItemName.Initialize("ItemName")
        '
        'colWorkingWithASF
        '
        Me.colWorkingWithASF.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colWorkingWithASF.Title = "Working With"
        Me.colWorkingWithASF.VisibleIndex = 6
        Me.colWorkingWithASF.Width = 172
        Me.colWorkingWithASF.Initialize("WorkingWithASF")
        '
        'colReferredByASF
        '
        Me.colReferredByASF.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colReferredByASF.Title = "Referred By"
        Me.colReferredByASF.VisibleIndex = 23
        Me.colReferredByASF.Width = 152
        Me.colReferredByASF.Initialize("ReferredByASF")
        '
        'colUserName
        '
        Me.colUserName.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colUserName.Title = "UserName"
        Me.colUserName.VisibleIndex = 29
        Me.colUserName.Initialize("UserName")
        '
        'colSalesID1
        '
        Me.colSalesID1.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colSalesID1.Title = "SalesID"
        Me.colSalesID1.Visible = False
        Me.colSalesID1.VisibleIndex = 0
        Me.colSalesID1.Initialize("SalesID")
        '
        'colProfileID1
        '
        Me.colProfileID1.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.Visible = False
        Me.colProfileID1.VisibleIndex = 1
        Me.colProfileID1.Initialize("ProfileID")
        '
        'colWorkingWithProfileID
        '
        Me.colWorkingWithProfileID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colWorkingWithProfileID.Title = "WorkingWithProfileID"
        Me.colWorkingWithProfileID.Visible = False
        Me.colWorkingWithProfileID.VisibleIndex = 7
        Me.colWorkingWithProfileID.Width = 165
        Me.colWorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'colReferredByProfileID
        '
        Me.colReferredByProfileID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colReferredByProfileID.Title = "ReferredByProfileID"
        Me.colReferredByProfileID.Visible = False
        Me.colReferredByProfileID.VisibleIndex = 8
        Me.colReferredByProfileID.Width = 138
        Me.colReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'colItemNum
        '
        Me.colItemNum.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 9
        Me.colItemNum.Initialize("ItemNum")
        '
        'colProbability
        '
        Me.colProbability.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProbability.Title = "Probability"
        Me.colProbability.VisibleIndex = 2
        Me.colProbability.Width = 152
        Me.colProbability.Initialize("Probability")
        '
        'colEsitmatedClose
        '
        Me.colEsitmatedClose.FormatSpecifier = "d"
        Me.colEsitmatedClose.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colEsitmatedClose.Title = "Estimated Close"
        Me.colEsitmatedClose.VisibleIndex = 3
        Me.colEsitmatedClose.Width = 130
        Me.colEsitmatedClose.Initialize("EsitmatedClose")
        '
        'colEstimatedAmount
        '
        Me.colEstimatedAmount.FormatSpecifier = "c"
        Me.colEstimatedAmount.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colEstimatedAmount.Title = "Estimated Amount"
        Me.colEstimatedAmount.VisibleIndex = 4
        Me.colEstimatedAmount.Width = 139
        Me.colEstimatedAmount.Initialize("EstimatedAmount")
        '
        'colDescr1
        '
        Me.colDescr1.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDescr1.Title = "Description"
        Me.colDescr1.VisibleIndex = 10
        Me.colDescr1.Width = 303
        Me.colDescr1.Initialize("Descr")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 11
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colClosed
        '
        Me.colClosed.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 12
        Me.colClosed.Initialize("Closed")
        '
        'colClosedDate
        '
        Me.colClosedDate.FormatSpecifier = "d"
        Me.colClosedDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colClosedDate.Title = "Closed Date"
        Me.colClosedDate.VisibleIndex = 13
        Me.colClosedDate.Initialize("ClosedDate")
        '
        'colExpired
        '
        Me.colExpired.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colExpired.Title = "Expired"
        Me.colExpired.VisibleIndex = 14
        Me.colExpired.Initialize("Expired")
        '
        'colExpireDate
        '
        Me.colExpireDate.FormatSpecifier = "d"
        Me.colExpireDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colExpireDate.Title = "Expire Date"
        Me.colExpireDate.VisibleIndex = 15
        Me.colExpireDate.Initialize("ExpireDate")
        '
        'colActualAmount
        '
        Me.colActualAmount.FormatSpecifier = "c"
        Me.colActualAmount.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colActualAmount.Title = "Actual Amount"
        Me.colActualAmount.VisibleIndex = 16
        Me.colActualAmount.Initialize("ActualAmount")
        '
        'colSource
        '
        Me.colSource.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colSource.Title = "Source"
        Me.colSource.VisibleIndex = 17
        Me.colSource.Width = 134
        Me.colSource.Initialize("Source")
        '
        'colLost
        '
        Me.colLost.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colLost.Title = "Lost"
        Me.colLost.VisibleIndex = 20
        Me.colLost.Initialize("Lost")
        '
        'colLostDate
        '
        Me.colLostDate.FormatSpecifier = "d"
        Me.colLostDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colLostDate.Title = "Lost Date"
        Me.colLostDate.VisibleIndex = 21
        Me.colLostDate.Initialize("LostDate")
        '
        'colLostReason
        '
        Me.colLostReason.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colLostReason.Title = "Lost Reason"
        Me.colLostReason.VisibleIndex = 22
        Me.colLostReason.Width = 173
        Me.colLostReason.Initialize("LostReason")
        '
        'colStarted
        '
        Me.colStarted.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 18
        Me.colStarted.Initialize("Started")
        '
        'colDateStarted
        '
        Me.colDateStarted.FormatSpecifier = "d"
        Me.colDateStarted.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 19
        Me.colDateStarted.Initialize("DateStarted")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateCreated1.Title = "DateCreated"
        Me.colDateCreated1.VisibleIndex = 24
        Me.colDateCreated1.Initialize("DateCreated")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateChanged1.Title = "DateChanged"
        Me.colDateChanged1.Visible = False
        Me.colDateChanged1.VisibleIndex = 25
        Me.colDateChanged1.Initialize("DateChanged")
        '
        'colCreatedBy
        '
        Me.colCreatedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colCreatedBy.Title = "Created By"
        Me.colCreatedBy.VisibleIndex = 26
        Me.colCreatedBy.Width = 111
        Me.colCreatedBy.Initialize("CreatedBy")
        '
        'colLastChangedBy
        '
        Me.colLastChangedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colLastChangedBy.Title = "Last Changed By"
        Me.colLastChangedBy.VisibleIndex = 27
        Me.colLastChangedBy.Width = 129
        Me.colLastChangedBy.Initialize("LastChangedBy")
        '
        'colLastChangeDate
        '
        Me.colLastChangeDate.FormatSpecifier = "d"
        Me.colLastChangeDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colLastChangeDate.Title = "Last Change Date"
        Me.colLastChangeDate.VisibleIndex = 28
        Me.colLastChangeDate.Width = 127
        Me.colLastChangeDate.Initialize("LastChangeDate")
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ItemName)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4WorkingWithASF)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ReferredByASF)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4UserName3)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4SalesID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ProfileID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4WorkingWithProfileID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ReferredByProfileID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ItemNum)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Probability)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4EsitmatedClose)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4EstimatedAmount)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Descr)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4AssignedTo)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Closed)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ClosedDate)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Expired)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ExpireDate)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ActualAmount)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Source)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Lost)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4LostDate)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4LostReason)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Started)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateStarted)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateCreated)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateChanged)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CreatedBy)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4LastChangedBy)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4LastChangeDate)
        '
        'celldataRowTemplate4ItemName
        '
        Me.celldataRowTemplate4ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate4WorkingWithASF
        '
        Me.celldataRowTemplate4WorkingWithASF.Initialize("WorkingWithASF")
        '
        'celldataRowTemplate4ReferredByASF
        '
        Me.celldataRowTemplate4ReferredByASF.Initialize("ReferredByASF")
        '
        'celldataRowTemplate4UserName3
        '
        Me.celldataRowTemplate4UserName3.Initialize("UserName")
        '
        'celldataRowTemplate4SalesID
        '
        Me.celldataRowTemplate4SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate4ProfileID
        '
        Me.celldataRowTemplate4ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate4WorkingWithProfileID
        '
        Me.celldataRowTemplate4WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'celldataRowTemplate4ReferredByProfileID
        '
        Me.celldataRowTemplate4ReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'celldataRowTemplate4ItemNum
        '
        Me.celldataRowTemplate4ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate4Probability
        '
        Me.celldataRowTemplate4Probability.Initialize("Probability")
        '
        'celldataRowTemplate4EsitmatedClose
        '
        Me.celldataRowTemplate4EsitmatedClose.Initialize("EsitmatedClose")
        '
        'celldataRowTemplate4EstimatedAmount
        '
        Me.celldataRowTemplate4EstimatedAmount.Initialize("EstimatedAmount")
        '
        'celldataRowTemplate4Descr
        '
        Me.celldataRowTemplate4Descr.Initialize("Descr")
        '
        'celldataRowTemplate4AssignedTo
        '
        Me.celldataRowTemplate4AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate4Closed
        '
        Me.celldataRowTemplate4Closed.Initialize("Closed")
        '
        'celldataRowTemplate4ClosedDate
        '
        Me.celldataRowTemplate4ClosedDate.Initialize("ClosedDate")
        '
        'celldataRowTemplate4Expired
        '
        Me.celldataRowTemplate4Expired.Initialize("Expired")
        '
        'celldataRowTemplate4ExpireDate
        '
        Me.celldataRowTemplate4ExpireDate.Initialize("ExpireDate")
        '
        'celldataRowTemplate4ActualAmount
        '
        Me.celldataRowTemplate4ActualAmount.Initialize("ActualAmount")
        '
        'celldataRowTemplate4Source
        '
        Me.celldataRowTemplate4Source.Initialize("Source")
        '
        'celldataRowTemplate4Lost
        '
        Me.celldataRowTemplate4Lost.Initialize("Lost")
        '
        'celldataRowTemplate4LostDate
        '
        Me.celldataRowTemplate4LostDate.Initialize("LostDate")
        '
        'celldataRowTemplate4LostReason
        '
        Me.celldataRowTemplate4LostReason.Initialize("LostReason")
        '
        'celldataRowTemplate4Started
        '
        Me.celldataRowTemplate4Started.Initialize("Started")
        '
        'celldataRowTemplate4DateStarted
        '
        Me.celldataRowTemplate4DateStarted.Initialize("DateStarted")
        '
        'celldataRowTemplate4DateCreated
        '
        Me.celldataRowTemplate4DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate4DateChanged
        '
        Me.celldataRowTemplate4DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate4CreatedBy
        '
        Me.celldataRowTemplate4CreatedBy.Initialize("CreatedBy")
        '
        'celldataRowTemplate4LastChangedBy
        '
        Me.celldataRowTemplate4LastChangedBy.Initialize("LastChangedBy")
        '
        'celldataRowTemplate4LastChangeDate
        '
        Me.celldataRowTemplate4LastChangeDate.Initialize("LastChangeDate")
        '
        'GroupByRow8
        '
        Me.GroupByRow8.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow6
        '
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ItemName)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6WorkingWithASF)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ReferredByASF)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6UserName)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6SalesID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ProfileID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6WorkingWithProfileID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ReferredByProfileID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ItemNum)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Probability)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6EsitmatedClose)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6EstimatedAmount)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Descr)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6AssignedTo)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Closed)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ClosedDate)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Expired)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ExpireDate)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6ActualAmount)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Source)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Lost)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6LostDate)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6LostReason)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Started)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6DateStarted)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6DateCreated)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6DateChanged)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6CreatedBy)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6LastChangedBy)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6LastChangeDate)
        '
        'cellColumnManagerRow6ItemName
        '
        Me.cellColumnManagerRow6ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow6WorkingWithASF
        '
        Me.cellColumnManagerRow6WorkingWithASF.Initialize("WorkingWithASF")
        '
        'cellColumnManagerRow6ReferredByASF
        '
        Me.cellColumnManagerRow6ReferredByASF.Initialize("ReferredByASF")
        '
        'cellColumnManagerRow6UserName
        '
        Me.cellColumnManagerRow6UserName.Initialize("UserName")
        '
        'cellColumnManagerRow6SalesID
        '
        Me.cellColumnManagerRow6SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow6ProfileID
        '
        Me.cellColumnManagerRow6ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow6WorkingWithProfileID
        '
        Me.cellColumnManagerRow6WorkingWithProfileID.Initialize("WorkingWithProfileID")
        '
        'cellColumnManagerRow6ReferredByProfileID
        '
        Me.cellColumnManagerRow6ReferredByProfileID.Initialize("ReferredByProfileID")
        '
        'cellColumnManagerRow6ItemNum
        '
        Me.cellColumnManagerRow6ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow6Probability
        '
        Me.cellColumnManagerRow6Probability.Initialize("Probability")
        '
        'cellColumnManagerRow6EsitmatedClose
        '
        Me.cellColumnManagerRow6EsitmatedClose.Initialize("EsitmatedClose")
        '
        'cellColumnManagerRow6EstimatedAmount
        '
        Me.cellColumnManagerRow6EstimatedAmount.Initialize("EstimatedAmount")
        '
        'cellColumnManagerRow6Descr
        '
        Me.cellColumnManagerRow6Descr.Initialize("Descr")
        '
        'cellColumnManagerRow6AssignedTo
        '
        Me.cellColumnManagerRow6AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow6Closed
        '
        Me.cellColumnManagerRow6Closed.Initialize("Closed")
        '
        'cellColumnManagerRow6ClosedDate
        '
        Me.cellColumnManagerRow6ClosedDate.Initialize("ClosedDate")
        '
        'cellColumnManagerRow6Expired
        '
        Me.cellColumnManagerRow6Expired.Initialize("Expired")
        '
        'cellColumnManagerRow6ExpireDate
        '
        Me.cellColumnManagerRow6ExpireDate.Initialize("ExpireDate")
        '
        'cellColumnManagerRow6ActualAmount
        '
        Me.cellColumnManagerRow6ActualAmount.Initialize("ActualAmount")
        '
        'cellColumnManagerRow6Source
        '
        Me.cellColumnManagerRow6Source.Initialize("Source")
        '
        'cellColumnManagerRow6Lost
        '
        Me.cellColumnManagerRow6Lost.Initialize("Lost")
        '
        'cellColumnManagerRow6LostDate
        '
        Me.cellColumnManagerRow6LostDate.Initialize("LostDate")
        '
        'cellColumnManagerRow6LostReason
        '
        Me.cellColumnManagerRow6LostReason.Initialize("LostReason")
        '
        'cellColumnManagerRow6Started
        '
        Me.cellColumnManagerRow6Started.Initialize("Started")
        '
        'cellColumnManagerRow6DateStarted
        '
        Me.cellColumnManagerRow6DateStarted.Initialize("DateStarted")
        '
        'cellColumnManagerRow6DateCreated
        '
        Me.cellColumnManagerRow6DateCreated.Visible = False
        Me.cellColumnManagerRow6DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow6DateChanged
        '
        Me.cellColumnManagerRow6DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow6CreatedBy
        '
        Me.cellColumnManagerRow6CreatedBy.Initialize("CreatedBy")
        '
        'cellColumnManagerRow6LastChangedBy
        '
        Me.cellColumnManagerRow6LastChangedBy.Initialize("LastChangedBy")
        '
        'cellColumnManagerRow6LastChangeDate
        '
        Me.cellColumnManagerRow6LastChangeDate.Initialize("LastChangeDate")
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'frmProfilesMainContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 454)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmProfilesMainContacts"
        Me.Text = "frnProfilesMainContacts"
        CType(Me.DsProfileSalesOpportunity1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsContacts1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        CType(Me.dgSalesOpportunities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
