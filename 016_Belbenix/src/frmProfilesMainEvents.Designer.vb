Partial Class frmProfilesMainEvents
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainEvents))
        Me.daEventSignUps = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdExcelAttendee = New System.Windows.Forms.Button()
        Me.DsProfileEventSignUps1 = New Belbenix.dsProfileEventSignUps()
        Me.dgEventAttendees = New Xceed.Grid.GridControl()
        Me.colEventName = New Xceed.Grid.DataBoundColumn()
        Me.colEventDate = New Xceed.Grid.DataBoundColumn()
        Me.colAttendeeID = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colEventID = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix = New Xceed.Grid.DataBoundColumn()
        Me.colFName = New Xceed.Grid.DataBoundColumn()
        Me.colMI = New Xceed.Grid.DataBoundColumn()
        Me.colLName = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colPhone = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colAttended = New Xceed.Grid.DataBoundColumn()
        Me.colCustom1 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom2 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom3 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom4 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom5 = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.DataRow2 = New Xceed.Grid.DataRow()
        Me.cellDataRow2EventName = New Xceed.Grid.DataCell()
        Me.cellDataRow2EventDate = New Xceed.Grid.DataCell()
        Me.cellDataRow2AttendeeID = New Xceed.Grid.DataCell()
        Me.cellDataRow2EventSignUpID = New Xceed.Grid.DataCell()
        Me.cellDataRow2ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow2EventID = New Xceed.Grid.DataCell()
        Me.cellDataRow2Prefix = New Xceed.Grid.DataCell()
        Me.cellDataRow2FName = New Xceed.Grid.DataCell()
        Me.cellDataRow2MI = New Xceed.Grid.DataCell()
        Me.cellDataRow2LName = New Xceed.Grid.DataCell()
        Me.cellDataRow2Suffix = New Xceed.Grid.DataCell()
        Me.cellDataRow2Title = New Xceed.Grid.DataCell()
        Me.cellDataRow2Email = New Xceed.Grid.DataCell()
        Me.cellDataRow2Phone = New Xceed.Grid.DataCell()
        Me.cellDataRow2Address1 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Address2 = New Xceed.Grid.DataCell()
        Me.cellDataRow2City = New Xceed.Grid.DataCell()
        Me.cellDataRow2State = New Xceed.Grid.DataCell()
        Me.cellDataRow2Zip = New Xceed.Grid.DataCell()
        Me.cellDataRow2ZipExt = New Xceed.Grid.DataCell()
        Me.cellDataRow2Attended = New Xceed.Grid.DataCell()
        Me.cellDataRow2Custom1 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Custom2 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Custom3 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Custom4 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Custom5 = New Xceed.Grid.DataCell()
        Me.cellDataRow2Notes = New Xceed.Grid.DataCell()
        Me.cellDataRow2DateCreated = New Xceed.Grid.DataCell()
        Me.cellDataRow2DateChanged = New Xceed.Grid.DataCell()
        Me.cellDataRow2ChangedBy = New Xceed.Grid.DataCell()
        Me.DsProfileEventAttendees1 = New Belbenix.dsProfileEventAttendees()
        Me.GroupByRow6 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4EventName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4EventDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AttendeeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4FName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4MI = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4LName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Attended = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Custom1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Custom2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Custom3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Custom4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Custom5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dgEventSignUps = New Xceed.Grid.GridControl()
        Me.colEventName1 = New Xceed.Grid.DataBoundColumn()
        Me.colEventDate1 = New Xceed.Grid.DataBoundColumn()
        Me.colItemDescr = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpID1 = New Xceed.Grid.DataBoundColumn()
        Me.colEventID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colFName1 = New Xceed.Grid.DataBoundColumn()
        Me.colLName1 = New Xceed.Grid.DataBoundColumn()
        Me.colPhone1 = New Xceed.Grid.DataBoundColumn()
        Me.colExt = New Xceed.Grid.DataBoundColumn()
        Me.colEmail1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress11 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress21 = New Xceed.Grid.DataBoundColumn()
        Me.colCity1 = New Xceed.Grid.DataBoundColumn()
        Me.colState1 = New Xceed.Grid.DataBoundColumn()
        Me.colZip1 = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt1 = New Xceed.Grid.DataBoundColumn()
        Me.colComments = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colReminderType = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix1 = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix1 = New Xceed.Grid.DataBoundColumn()
        Me.colAttendees = New Xceed.Grid.DataBoundColumn()
        Me.colOrgProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaid = New Xceed.Grid.DataBoundColumn()
        Me.colAttended1 = New Xceed.Grid.DataBoundColumn()
        Me.colEventPriceID = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2EventName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventSignUpID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2FName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2LName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Comments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ReminderType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Attendees = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Paid = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Attended = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventPriceID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgName = New Xceed.Grid.DataCell()
        Me.GroupByRow5 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3EventName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ItemDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3LName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Comments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ReminderType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Attendees = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OrgProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Paid = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Attended = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventPriceID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.daEventAttendees = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelEvents = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtEventAttendance = New System.Windows.Forms.TextBox()
        Me.dteEventStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEventEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRefreshEventAttendance = New System.Windows.Forms.Button()
        Me.txtCEUCount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkAttendanceDateFilter = New System.Windows.Forms.CheckBox()
        CType(Me.DsProfileEventSignUps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgEventAttendees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileEventAttendees1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgEventSignUps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'daEventSignUps
        '
        Me.daEventSignUps.SelectCommand = Me.SqlSelectCommand10
        Me.daEventSignUps.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventSignUps", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventName", "EventName"), New System.Data.Common.DataColumnMapping("EventDate", "EventDate"), New System.Data.Common.DataColumnMapping("ItemDescr", "ItemDescr"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("FName", "FName"), New System.Data.Common.DataColumnMapping("LName", "LName"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Comments", "Comments"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ReminderType", "ReminderType"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Attendees", "Attendees"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("Paid", "Paid"), New System.Data.Common.DataColumnMapping("Attended", "Attended"), New System.Data.Common.DataColumnMapping("EventPriceID", "EventPriceID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName")})})
        '
        'SqlSelectCommand10
        '
        Me.SqlSelectCommand10.CommandText = resources.GetString("SqlSelectCommand10.CommandText")
        Me.SqlSelectCommand10.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdExcelAttendee
        '
        Me.cmdExcelAttendee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelAttendee.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelAttendee.Image = CType(resources.GetObject("cmdExcelAttendee.Image"), System.Drawing.Image)
        Me.cmdExcelAttendee.Location = New System.Drawing.Point(629, 195)
        Me.cmdExcelAttendee.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelAttendee.Name = "cmdExcelAttendee"
        Me.cmdExcelAttendee.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelAttendee.TabIndex = 44
        '
        'DsProfileEventSignUps1
        '
        Me.DsProfileEventSignUps1.DataSetName = "dsProfileEventSignUps"
        Me.DsProfileEventSignUps1.EnforceConstraints = False
        Me.DsProfileEventSignUps1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileEventSignUps1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dgEventAttendees
        '
        Me.dgEventAttendees.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEventAttendees.Columns.Add(Me.colEventName)
        Me.dgEventAttendees.Columns.Add(Me.colEventDate)
        Me.dgEventAttendees.Columns.Add(Me.colAttendeeID)
        Me.dgEventAttendees.Columns.Add(Me.colEventSignUpID)
        Me.dgEventAttendees.Columns.Add(Me.colProfileID)
        Me.dgEventAttendees.Columns.Add(Me.colEventID)
        Me.dgEventAttendees.Columns.Add(Me.colPrefix)
        Me.dgEventAttendees.Columns.Add(Me.colFName)
        Me.dgEventAttendees.Columns.Add(Me.colMI)
        Me.dgEventAttendees.Columns.Add(Me.colLName)
        Me.dgEventAttendees.Columns.Add(Me.colSuffix)
        Me.dgEventAttendees.Columns.Add(Me.colTitle)
        Me.dgEventAttendees.Columns.Add(Me.colEmail)
        Me.dgEventAttendees.Columns.Add(Me.colPhone)
        Me.dgEventAttendees.Columns.Add(Me.colAddress1)
        Me.dgEventAttendees.Columns.Add(Me.colAddress2)
        Me.dgEventAttendees.Columns.Add(Me.colCity)
        Me.dgEventAttendees.Columns.Add(Me.colState)
        Me.dgEventAttendees.Columns.Add(Me.colZip)
        Me.dgEventAttendees.Columns.Add(Me.colZipExt)
        Me.dgEventAttendees.Columns.Add(Me.colAttended)
        Me.dgEventAttendees.Columns.Add(Me.colCustom1)
        Me.dgEventAttendees.Columns.Add(Me.colCustom2)
        Me.dgEventAttendees.Columns.Add(Me.colCustom3)
        Me.dgEventAttendees.Columns.Add(Me.colCustom4)
        Me.dgEventAttendees.Columns.Add(Me.colCustom5)
        Me.dgEventAttendees.Columns.Add(Me.colNotes)
        Me.dgEventAttendees.Columns.Add(Me.colDateCreated)
        Me.dgEventAttendees.Columns.Add(Me.colDateChanged)
        Me.dgEventAttendees.Columns.Add(Me.colChangedBy)
        Me.dgEventAttendees.DataMember = "EventAttendees"
        Me.dgEventAttendees.DataRowTemplate = Me.DataRow2
        Me.dgEventAttendees.DataSource = Me.DsProfileEventAttendees1
        '
        '
        '
        Me.dgEventAttendees.FixedHeaderRows.Add(Me.GroupByRow6)
        Me.dgEventAttendees.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgEventAttendees.Location = New System.Drawing.Point(-2, 245)
        Me.dgEventAttendees.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgEventAttendees.Name = "dgEventAttendees"
        Me.dgEventAttendees.ReadOnly = True
        Me.dgEventAttendees.Size = New System.Drawing.Size(654, 184)
        Me.dgEventAttendees.TabIndex = 43
        '
        'colEventName
        '
        Me.colEventName.Title = "EventName"
        Me.colEventName.VisibleIndex = 0
        Me.colEventName.Width = 498
        Me.colEventName.Initialize("EventName")
        '
        'colEventDate
        '
        Me.colEventDate.FormatSpecifier = "d"
        Me.colEventDate.Title = "EventDate"
        Me.colEventDate.VisibleIndex = 1
        Me.colEventDate.Initialize("EventDate")
        '
        'colAttendeeID
        '
        Me.colAttendeeID.Title = "AttendeeID"
        Me.colAttendeeID.Visible = False
        Me.colAttendeeID.VisibleIndex = 3
        Me.colAttendeeID.Initialize("AttendeeID")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.Visible = False
        Me.colEventSignUpID.VisibleIndex = 4
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 5
        Me.colProfileID.Initialize("ProfileID")
        '
        'colEventID
        '
        Me.colEventID.Title = "EventID"
        Me.colEventID.Visible = False
        Me.colEventID.VisibleIndex = 6
        Me.colEventID.Initialize("EventID")
        '
        'colPrefix
        '
        Me.colPrefix.Title = "Prefix"
        Me.colPrefix.Visible = False
        Me.colPrefix.VisibleIndex = 7
        Me.colPrefix.Initialize("Prefix")
        '
        'colFName
        '
        Me.colFName.Title = "FName"
        Me.colFName.Visible = False
        Me.colFName.VisibleIndex = 8
        Me.colFName.Initialize("FName")
        '
        'colMI
        '
        Me.colMI.Title = "MI"
        Me.colMI.Visible = False
        Me.colMI.VisibleIndex = 9
        Me.colMI.Initialize("MI")
        '
        'colLName
        '
        Me.colLName.Title = "LName"
        Me.colLName.Visible = False
        Me.colLName.VisibleIndex = 10
        Me.colLName.Initialize("LName")
        '
        'colSuffix
        '
        Me.colSuffix.Title = "Suffix"
        Me.colSuffix.Visible = False
        Me.colSuffix.VisibleIndex = 11
        Me.colSuffix.Initialize("Suffix")
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.Visible = False
        Me.colTitle.VisibleIndex = 12
        Me.colTitle.Initialize("Title")
        '
        'colEmail
        '
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.Visible = False
        Me.colEmail.VisibleIndex = 13
        Me.colEmail.Initialize("Email")
        '
        'colPhone
        '
        Me.colPhone.Title = "Phone"
        Me.colPhone.Visible = False
        Me.colPhone.VisibleIndex = 14
        Me.colPhone.Initialize("Phone")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.Visible = False
        Me.colAddress1.VisibleIndex = 15
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.Visible = False
        Me.colAddress2.VisibleIndex = 16
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.Visible = False
        Me.colCity.VisibleIndex = 17
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State/Prov"
        Me.colState.Visible = False
        Me.colState.VisibleIndex = 18
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.Visible = False
        Me.colZip.VisibleIndex = 19
        Me.colZip.Width = 109
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.Visible = False
        Me.colZipExt.VisibleIndex = 20
        Me.colZipExt.Initialize("ZipExt")
        '
        'colAttended
        '
        Me.colAttended.Title = "Attended"
        Me.colAttended.VisibleIndex = 2
        Me.colAttended.Initialize("Attended")
        '
        'colCustom1
        '
        Me.colCustom1.Title = "Custom1"
        Me.colCustom1.VisibleIndex = 21
        Me.colCustom1.Initialize("Custom1")
        '
        'colCustom2
        '
        Me.colCustom2.Title = "Custom2"
        Me.colCustom2.VisibleIndex = 22
        Me.colCustom2.Initialize("Custom2")
        '
        'colCustom3
        '
        Me.colCustom3.Title = "Custom3"
        Me.colCustom3.VisibleIndex = 23
        Me.colCustom3.Initialize("Custom3")
        '
        'colCustom4
        '
        Me.colCustom4.Title = "Custom4"
        Me.colCustom4.VisibleIndex = 24
        Me.colCustom4.Initialize("Custom4")
        '
        'colCustom5
        '
        Me.colCustom5.Title = "Custom5"
        Me.colCustom5.VisibleIndex = 25
        Me.colCustom5.Initialize("Custom5")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 26
        Me.colNotes.Width = 312
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 27
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 28
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 29
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'DataRow2
        '
        Me.DataRow2.Cells.Add(Me.cellDataRow2EventName)
        Me.DataRow2.Cells.Add(Me.cellDataRow2EventDate)
        Me.DataRow2.Cells.Add(Me.cellDataRow2AttendeeID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2EventSignUpID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ProfileID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2EventID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Prefix)
        Me.DataRow2.Cells.Add(Me.cellDataRow2FName)
        Me.DataRow2.Cells.Add(Me.cellDataRow2MI)
        Me.DataRow2.Cells.Add(Me.cellDataRow2LName)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Suffix)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Title)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Email)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Phone)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Address1)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Address2)
        Me.DataRow2.Cells.Add(Me.cellDataRow2City)
        Me.DataRow2.Cells.Add(Me.cellDataRow2State)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Zip)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ZipExt)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Attended)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Custom1)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Custom2)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Custom3)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Custom4)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Custom5)
        Me.DataRow2.Cells.Add(Me.cellDataRow2Notes)
        Me.DataRow2.Cells.Add(Me.cellDataRow2DateCreated)
        Me.DataRow2.Cells.Add(Me.cellDataRow2DateChanged)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ChangedBy)
        '
        'cellDataRow2EventName
        '
        Me.cellDataRow2EventName.Initialize("EventName")
        '
        'cellDataRow2EventDate
        '
        Me.cellDataRow2EventDate.Initialize("EventDate")
        '
        'cellDataRow2AttendeeID
        '
        Me.cellDataRow2AttendeeID.Initialize("AttendeeID")
        '
        'cellDataRow2EventSignUpID
        '
        Me.cellDataRow2EventSignUpID.Initialize("EventSignUpID")
        '
        'cellDataRow2ProfileID
        '
        Me.cellDataRow2ProfileID.Initialize("ProfileID")
        '
        'cellDataRow2EventID
        '
        Me.cellDataRow2EventID.Initialize("EventID")
        '
        'cellDataRow2Prefix
        '
        Me.cellDataRow2Prefix.Initialize("Prefix")
        '
        'cellDataRow2FName
        '
        Me.cellDataRow2FName.Initialize("FName")
        '
        'cellDataRow2MI
        '
        Me.cellDataRow2MI.Initialize("MI")
        '
        'cellDataRow2LName
        '
        Me.cellDataRow2LName.Initialize("LName")
        '
        'cellDataRow2Suffix
        '
        Me.cellDataRow2Suffix.Initialize("Suffix")
        '
        'cellDataRow2Title
        '
        Me.cellDataRow2Title.Initialize("Title")
        '
        'cellDataRow2Email
        '
        Me.cellDataRow2Email.Initialize("Email")
        '
        'cellDataRow2Phone
        '
        Me.cellDataRow2Phone.Initialize("Phone")
        '
        'cellDataRow2Address1
        '
        Me.cellDataRow2Address1.Initialize("Address1")
        '
        'cellDataRow2Address2
        '
        Me.cellDataRow2Address2.Initialize("Address2")
        '
        'cellDataRow2City
        '
        Me.cellDataRow2City.Initialize("City")
        '
        'cellDataRow2State
        '
        Me.cellDataRow2State.Initialize("State")
        '
        'cellDataRow2Zip
        '
        Me.cellDataRow2Zip.Initialize("Zip")
        '
        'cellDataRow2ZipExt
        '
        Me.cellDataRow2ZipExt.Initialize("ZipExt")
        '
        'cellDataRow2Attended
        '
        Me.cellDataRow2Attended.Initialize("Attended")
        '
        'cellDataRow2Custom1
        '
        Me.cellDataRow2Custom1.Initialize("Custom1")
        '
        'cellDataRow2Custom2
        '
        Me.cellDataRow2Custom2.Initialize("Custom2")
        '
        'cellDataRow2Custom3
        '
        Me.cellDataRow2Custom3.Initialize("Custom3")
        '
        'cellDataRow2Custom4
        '
        Me.cellDataRow2Custom4.Initialize("Custom4")
        '
        'cellDataRow2Custom5
        '
        Me.cellDataRow2Custom5.Initialize("Custom5")
        '
        'cellDataRow2Notes
        '
        Me.cellDataRow2Notes.Initialize("Notes")
        '
        'cellDataRow2DateCreated
        '
        Me.cellDataRow2DateCreated.Initialize("DateCreated")
        '
        'cellDataRow2DateChanged
        '
        Me.cellDataRow2DateChanged.Initialize("DateChanged")
        '
        'cellDataRow2ChangedBy
        '
        Me.cellDataRow2ChangedBy.Initialize("ChangedBy")
        '
        'DsProfileEventAttendees1
        '
        Me.DsProfileEventAttendees1.DataSetName = "dsProfileEventAttendees"
        Me.DsProfileEventAttendees1.EnforceConstraints = False
        Me.DsProfileEventAttendees1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileEventAttendees1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow6
        '
        Me.GroupByRow6.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4EventName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4EventDate)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AttendeeID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4EventSignUpID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ProfileID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4EventID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Prefix)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4FName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4MI)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4LName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Suffix)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Title)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Email)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Phone)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Address1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Address2)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4City)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4State)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Zip)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ZipExt)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Attended)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Custom1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Custom2)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Custom3)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Custom4)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Custom5)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Notes)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateCreated)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateChanged)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ChangedBy)
        '
        'cellColumnManagerRow4EventName
        '
        Me.cellColumnManagerRow4EventName.Initialize("EventName")
        '
        'cellColumnManagerRow4EventDate
        '
        Me.cellColumnManagerRow4EventDate.Initialize("EventDate")
        '
        'cellColumnManagerRow4AttendeeID
        '
        Me.cellColumnManagerRow4AttendeeID.Initialize("AttendeeID")
        '
        'cellColumnManagerRow4EventSignUpID
        '
        Me.cellColumnManagerRow4EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow4ProfileID
        '
        Me.cellColumnManagerRow4ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow4EventID
        '
        Me.cellColumnManagerRow4EventID.Initialize("EventID")
        '
        'cellColumnManagerRow4Prefix
        '
        Me.cellColumnManagerRow4Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow4FName
        '
        Me.cellColumnManagerRow4FName.Initialize("FName")
        '
        'cellColumnManagerRow4MI
        '
        Me.cellColumnManagerRow4MI.Initialize("MI")
        '
        'cellColumnManagerRow4LName
        '
        Me.cellColumnManagerRow4LName.Initialize("LName")
        '
        'cellColumnManagerRow4Suffix
        '
        Me.cellColumnManagerRow4Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow4Title
        '
        Me.cellColumnManagerRow4Title.Initialize("Title")
        '
        'cellColumnManagerRow4Email
        '
        Me.cellColumnManagerRow4Email.Initialize("Email")
        '
        'cellColumnManagerRow4Phone
        '
        Me.cellColumnManagerRow4Phone.Initialize("Phone")
        '
        'cellColumnManagerRow4Address1
        '
        Me.cellColumnManagerRow4Address1.Initialize("Address1")
        '
        'cellColumnManagerRow4Address2
        '
        Me.cellColumnManagerRow4Address2.Initialize("Address2")
        '
        'cellColumnManagerRow4City
        '
        Me.cellColumnManagerRow4City.Initialize("City")
        '
        'cellColumnManagerRow4State
        '
        Me.cellColumnManagerRow4State.Initialize("State")
        '
        'cellColumnManagerRow4Zip
        '
        Me.cellColumnManagerRow4Zip.Initialize("Zip")
        '
        'cellColumnManagerRow4ZipExt
        '
        Me.cellColumnManagerRow4ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow4Attended
        '
        Me.cellColumnManagerRow4Attended.Initialize("Attended")
        '
        'cellColumnManagerRow4Custom1
        '
        Me.cellColumnManagerRow4Custom1.Initialize("Custom1")
        '
        'cellColumnManagerRow4Custom2
        '
        Me.cellColumnManagerRow4Custom2.Initialize("Custom2")
        '
        'cellColumnManagerRow4Custom3
        '
        Me.cellColumnManagerRow4Custom3.Initialize("Custom3")
        '
        'cellColumnManagerRow4Custom4
        '
        Me.cellColumnManagerRow4Custom4.Initialize("Custom4")
        '
        'cellColumnManagerRow4Custom5
        '
        Me.cellColumnManagerRow4Custom5.Initialize("Custom5")
        '
        'cellColumnManagerRow4Notes
        '
        Me.cellColumnManagerRow4Notes.Initialize("Notes")
        '
        'cellColumnManagerRow4DateCreated
        '
        Me.cellColumnManagerRow4DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow4DateChanged
        '
        Me.cellColumnManagerRow4DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow4ChangedBy
        '
        Me.cellColumnManagerRow4ChangedBy.Initialize("ChangedBy")
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.Location = New System.Drawing.Point(-2, 201)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(198, 15)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "EVENT ATTENDANCE"
        '
        'dgEventSignUps
        '
        Me.dgEventSignUps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEventSignUps.Columns.Add(Me.colEventName1)
        Me.dgEventSignUps.Columns.Add(Me.colEventDate1)
        Me.dgEventSignUps.Columns.Add(Me.colItemDescr)
        Me.dgEventSignUps.Columns.Add(Me.colEventSignUpID1)
        Me.dgEventSignUps.Columns.Add(Me.colEventID1)
        Me.dgEventSignUps.Columns.Add(Me.colProfileID1)
        Me.dgEventSignUps.Columns.Add(Me.colFName1)
        Me.dgEventSignUps.Columns.Add(Me.colLName1)
        Me.dgEventSignUps.Columns.Add(Me.colPhone1)
        Me.dgEventSignUps.Columns.Add(Me.colExt)
        Me.dgEventSignUps.Columns.Add(Me.colEmail1)
        Me.dgEventSignUps.Columns.Add(Me.colAddress11)
        Me.dgEventSignUps.Columns.Add(Me.colAddress21)
        Me.dgEventSignUps.Columns.Add(Me.colCity1)
        Me.dgEventSignUps.Columns.Add(Me.colState1)
        Me.dgEventSignUps.Columns.Add(Me.colZip1)
        Me.dgEventSignUps.Columns.Add(Me.colZipExt1)
        Me.dgEventSignUps.Columns.Add(Me.colComments)
        Me.dgEventSignUps.Columns.Add(Me.colDateCreated1)
        Me.dgEventSignUps.Columns.Add(Me.colDateChanged1)
        Me.dgEventSignUps.Columns.Add(Me.colReminderType)
        Me.dgEventSignUps.Columns.Add(Me.colPrefix1)
        Me.dgEventSignUps.Columns.Add(Me.colSuffix1)
        Me.dgEventSignUps.Columns.Add(Me.colAttendees)
        Me.dgEventSignUps.Columns.Add(Me.colOrgProfileID)
        Me.dgEventSignUps.Columns.Add(Me.colPaid)
        Me.dgEventSignUps.Columns.Add(Me.colAttended1)
        Me.dgEventSignUps.Columns.Add(Me.colEventPriceID)
        Me.dgEventSignUps.Columns.Add(Me.colAmount)
        Me.dgEventSignUps.Columns.Add(Me.colOrgInd)
        Me.dgEventSignUps.Columns.Add(Me.colOrgName)
        Me.dgEventSignUps.DataMember = "EventSignUps"
        Me.dgEventSignUps.DataRowTemplate = Me.dataRowTemplate2
        Me.dgEventSignUps.DataSource = Me.DsProfileEventSignUps1
        '
        '
        '
        Me.dgEventSignUps.FixedHeaderRows.Add(Me.GroupByRow5)
        Me.dgEventSignUps.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgEventSignUps.Location = New System.Drawing.Point(-2, 28)
        Me.dgEventSignUps.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgEventSignUps.Name = "dgEventSignUps"
        Me.dgEventSignUps.ReadOnly = True
        Me.dgEventSignUps.Size = New System.Drawing.Size(654, 162)
        Me.dgEventSignUps.TabIndex = 41
        '
        'colEventName1
        '
        Me.colEventName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventName1.Title = "Event Name"
        Me.colEventName1.VisibleIndex = 0
        Me.colEventName1.Width = 368
        Me.colEventName1.Initialize("EventName")
        '
        'colEventDate1
        '
        Me.colEventDate1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventDate1.Title = "Event Date"
        Me.colEventDate1.VisibleIndex = 5
        Me.colEventDate1.Initialize("EventDate")
        '
        'colItemDescr
        '
        Me.colItemDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemDescr.Title = "Item Descr"
        Me.colItemDescr.VisibleIndex = 1
        Me.colItemDescr.Width = 220
        Me.colItemDescr.Initialize("ItemDescr")
        '
        'colEventSignUpID1
        '
        Me.colEventSignUpID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpID1.Title = "EventSignUpID"
        Me.colEventSignUpID1.Visible = False
        Me.colEventSignUpID1.VisibleIndex = 6
        Me.colEventSignUpID1.Width = 132
        Me.colEventSignUpID1.Initialize("EventSignUpID")
        '
        'colEventID1
        '
        Me.colEventID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventID1.Title = "EventID"
        Me.colEventID1.Visible = False
        Me.colEventID1.VisibleIndex = 7
        Me.colEventID1.Initialize("EventID")
        '
        'colProfileID1
        '
        Me.colProfileID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.Visible = False
        Me.colProfileID1.VisibleIndex = 8
        Me.colProfileID1.Initialize("ProfileID")
        '
        'colFName1
        '
        Me.colFName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFName1.Title = "FName"
        Me.colFName1.Visible = False
        Me.colFName1.VisibleIndex = 9
        Me.colFName1.Initialize("FName")
        '
        'colLName1
        '
        Me.colLName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLName1.Title = "LName"
        Me.colLName1.Visible = False
        Me.colLName1.VisibleIndex = 10
        Me.colLName1.Initialize("LName")
        '
        'colPhone1
        '
        Me.colPhone1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhone1.Title = "Phone"
        Me.colPhone1.Visible = False
        Me.colPhone1.VisibleIndex = 11
        Me.colPhone1.Initialize("Phone")
        '
        'colExt
        '
        Me.colExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExt.Title = "Ext"
        Me.colExt.Visible = False
        Me.colExt.VisibleIndex = 12
        Me.colExt.Initialize("Ext")
        '
        'colEmail1
        '
        Me.colEmail1.VisibleIndex = 30
        Me.colEmail1.Initialize("Email")
        '
        'colAddress11
        '
        Me.colAddress11.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress11.Title = "Address1"
        Me.colAddress11.Visible = False
        Me.colAddress11.VisibleIndex = 13
        Me.colAddress11.Initialize("Address1")
        '
        'colAddress21
        '
        Me.colAddress21.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress21.Title = "Address2"
        Me.colAddress21.Visible = False
        Me.colAddress21.VisibleIndex = 14
        Me.colAddress21.Initialize("Address2")
        '
        'colCity1
        '
        Me.colCity1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity1.Title = "City"
        Me.colCity1.Visible = False
        Me.colCity1.VisibleIndex = 15
        Me.colCity1.Initialize("City")
        '
        'colState1
        '
        Me.colState1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState1.Title = "State/Prov"
        Me.colState1.Visible = False
        Me.colState1.VisibleIndex = 16
        Me.colState1.Initialize("State")
        '
        'colZip1
        '
        Me.colZip1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip1.Title = "Zip/Postal Code"
        Me.colZip1.Visible = False
        Me.colZip1.VisibleIndex = 17
        Me.colZip1.Width = 110
        Me.colZip1.Initialize("Zip")
        '
        'colZipExt1
        '
        Me.colZipExt1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZipExt1.Title = "ZipExt"
        Me.colZipExt1.Visible = False
        Me.colZipExt1.VisibleIndex = 18
        Me.colZipExt1.Initialize("ZipExt")
        '
        'colComments
        '
        Me.colComments.SortDirection = Xceed.Grid.SortDirection.None
        Me.colComments.Title = "Comments"
        Me.colComments.VisibleIndex = 19
        Me.colComments.Width = 393
        Me.colComments.Initialize("Comments")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated1.Title = "DateCreated"
        Me.colDateCreated1.Visible = False
        Me.colDateCreated1.VisibleIndex = 20
        Me.colDateCreated1.Initialize("DateCreated")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged1.Title = "DateChanged"
        Me.colDateChanged1.Visible = False
        Me.colDateChanged1.VisibleIndex = 21
        Me.colDateChanged1.Initialize("DateChanged")
        '
        'colReminderType
        '
        Me.colReminderType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReminderType.Title = "ReminderType"
        Me.colReminderType.Visible = False
        Me.colReminderType.VisibleIndex = 22
        Me.colReminderType.Initialize("ReminderType")
        '
        'colPrefix1
        '
        Me.colPrefix1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPrefix1.Title = "Prefix"
        Me.colPrefix1.Visible = False
        Me.colPrefix1.VisibleIndex = 23
        Me.colPrefix1.Initialize("Prefix")
        '
        'colSuffix1
        '
        Me.colSuffix1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSuffix1.Title = "Suffix"
        Me.colSuffix1.Visible = False
        Me.colSuffix1.VisibleIndex = 24
        Me.colSuffix1.Initialize("Suffix")
        '
        'colAttendees
        '
        Me.colAttendees.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAttendees.Title = "Attendees"
        Me.colAttendees.Visible = False
        Me.colAttendees.VisibleIndex = 25
        Me.colAttendees.Initialize("Attendees")
        '
        'colOrgProfileID
        '
        Me.colOrgProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgProfileID.Title = "OrgProfileID"
        Me.colOrgProfileID.Visible = False
        Me.colOrgProfileID.VisibleIndex = 26
        Me.colOrgProfileID.Initialize("OrgProfileID")
        '
        'colPaid
        '
        Me.colPaid.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPaid.Title = "Paid"
        Me.colPaid.VisibleIndex = 3
        Me.colPaid.Initialize("Paid")
        '
        'colAttended1
        '
        Me.colAttended1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAttended1.Title = "Attended"
        Me.colAttended1.VisibleIndex = 4
        Me.colAttended1.Initialize("Attended")
        '
        'colEventPriceID
        '
        Me.colEventPriceID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventPriceID.Title = "EventPriceID"
        Me.colEventPriceID.Visible = False
        Me.colEventPriceID.VisibleIndex = 27
        Me.colEventPriceID.Initialize("EventPriceID")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 2
        Me.colAmount.Width = 123
        Me.colAmount.Initialize("Amount")
        '
        'colOrgInd
        '
        Me.colOrgInd.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgInd.Title = "OrgInd"
        Me.colOrgInd.Visible = False
        Me.colOrgInd.VisibleIndex = 28
        Me.colOrgInd.Initialize("OrgInd")
        '
        'colOrgName
        '
        Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgName.Title = "OrgName"
        Me.colOrgName.Visible = False
        Me.colOrgName.VisibleIndex = 29
        Me.colOrgName.Initialize("OrgName")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ItemDescr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventSignUpID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Phone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Ext)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2City)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2State)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Zip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ZipExt)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Comments)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReminderType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Prefix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Suffix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Attendees)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Paid)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Attended)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventPriceID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Amount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgInd)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgName)
        '
        'celldataRowTemplate2EventName
        '
        Me.celldataRowTemplate2EventName.Initialize("EventName")
        '
        'celldataRowTemplate2EventDate
        '
        Me.celldataRowTemplate2EventDate.Initialize("EventDate")
        '
        'celldataRowTemplate2ItemDescr
        '
        Me.celldataRowTemplate2ItemDescr.Initialize("ItemDescr")
        '
        'celldataRowTemplate2EventSignUpID
        '
        Me.celldataRowTemplate2EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate2EventID
        '
        Me.celldataRowTemplate2EventID.Initialize("EventID")
        '
        'celldataRowTemplate2ProfileID
        '
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate2FName
        '
        Me.celldataRowTemplate2FName.Initialize("FName")
        '
        'celldataRowTemplate2LName
        '
        Me.celldataRowTemplate2LName.Initialize("LName")
        '
        'celldataRowTemplate2Phone
        '
        Me.celldataRowTemplate2Phone.Initialize("Phone")
        '
        'celldataRowTemplate2Ext
        '
        Me.celldataRowTemplate2Ext.Initialize("Ext")
        '
        'celldataRowTemplate2Email
        '
        Me.celldataRowTemplate2Email.Initialize("Email")
        '
        'celldataRowTemplate2Address1
        '
        Me.celldataRowTemplate2Address1.Initialize("Address1")
        '
        'celldataRowTemplate2Address2
        '
        Me.celldataRowTemplate2Address2.Initialize("Address2")
        '
        'celldataRowTemplate2City
        '
        Me.celldataRowTemplate2City.Initialize("City")
        '
        'celldataRowTemplate2State
        '
        Me.celldataRowTemplate2State.Initialize("State")
        '
        'celldataRowTemplate2Zip
        '
        Me.celldataRowTemplate2Zip.Initialize("Zip")
        '
        'celldataRowTemplate2ZipExt
        '
        Me.celldataRowTemplate2ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate2Comments
        '
        Me.celldataRowTemplate2Comments.Initialize("Comments")
        '
        'celldataRowTemplate2DateCreated
        '
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate2DateChanged
        '
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate2ReminderType
        '
        Me.celldataRowTemplate2ReminderType.Initialize("ReminderType")
        '
        'celldataRowTemplate2Prefix
        '
        Me.celldataRowTemplate2Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate2Suffix
        '
        Me.celldataRowTemplate2Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate2Attendees
        '
        Me.celldataRowTemplate2Attendees.Initialize("Attendees")
        '
        'celldataRowTemplate2OrgProfileID
        '
        Me.celldataRowTemplate2OrgProfileID.Initialize("OrgProfileID")
        '
        'celldataRowTemplate2Paid
        '
        Me.celldataRowTemplate2Paid.Initialize("Paid")
        '
        'celldataRowTemplate2Attended
        '
        Me.celldataRowTemplate2Attended.Initialize("Attended")
        '
        'celldataRowTemplate2EventPriceID
        '
        Me.celldataRowTemplate2EventPriceID.Initialize("EventPriceID")
        '
        'celldataRowTemplate2Amount
        '
        Me.celldataRowTemplate2Amount.Initialize("Amount")
        '
        'celldataRowTemplate2OrgInd
        '
        Me.celldataRowTemplate2OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate2OrgName
        '
        Me.celldataRowTemplate2OrgName.Initialize("OrgName")
        '
        'GroupByRow5
        '
        Me.GroupByRow5.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventDate)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ItemDescr)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventSignUpID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3LName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Phone)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Ext)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Email)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Address1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Address2)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3City)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3State)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Zip)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ZipExt)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Comments)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateCreated)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateChanged)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ReminderType)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Prefix)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Suffix)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Attendees)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3OrgProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Paid)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Attended)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventPriceID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Amount)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3OrgInd)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3OrgName)
        '
        'cellColumnManagerRow3EventName
        '
        Me.cellColumnManagerRow3EventName.Initialize("EventName")
        '
        'cellColumnManagerRow3EventDate
        '
        Me.cellColumnManagerRow3EventDate.Initialize("EventDate")
        '
        'cellColumnManagerRow3ItemDescr
        '
        Me.cellColumnManagerRow3ItemDescr.Initialize("ItemDescr")
        '
        'cellColumnManagerRow3EventSignUpID
        '
        Me.cellColumnManagerRow3EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow3EventID
        '
        Me.cellColumnManagerRow3EventID.Visible = False
        Me.cellColumnManagerRow3EventID.Initialize("EventID")
        '
        'cellColumnManagerRow3ProfileID
        '
        Me.cellColumnManagerRow3ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow3FName
        '
        Me.cellColumnManagerRow3FName.Initialize("FName")
        '
        'cellColumnManagerRow3LName
        '
        Me.cellColumnManagerRow3LName.Initialize("LName")
        '
        'cellColumnManagerRow3Phone
        '
        Me.cellColumnManagerRow3Phone.Initialize("Phone")
        '
        'cellColumnManagerRow3Ext
        '
        Me.cellColumnManagerRow3Ext.Initialize("Ext")
        '
        'cellColumnManagerRow3Email
        '
        Me.cellColumnManagerRow3Email.Initialize("Email")
        '
        'cellColumnManagerRow3Address1
        '
        Me.cellColumnManagerRow3Address1.Initialize("Address1")
        '
        'cellColumnManagerRow3Address2
        '
        Me.cellColumnManagerRow3Address2.Initialize("Address2")
        '
        'cellColumnManagerRow3City
        '
        Me.cellColumnManagerRow3City.Initialize("City")
        '
        'cellColumnManagerRow3State
        '
        Me.cellColumnManagerRow3State.Initialize("State")
        '
        'cellColumnManagerRow3Zip
        '
        Me.cellColumnManagerRow3Zip.Initialize("Zip")
        '
        'cellColumnManagerRow3ZipExt
        '
        Me.cellColumnManagerRow3ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow3Comments
        '
        Me.cellColumnManagerRow3Comments.Initialize("Comments")
        '
        'cellColumnManagerRow3DateCreated
        '
        Me.cellColumnManagerRow3DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow3DateChanged
        '
        Me.cellColumnManagerRow3DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow3ReminderType
        '
        Me.cellColumnManagerRow3ReminderType.Initialize("ReminderType")
        '
        'cellColumnManagerRow3Prefix
        '
        Me.cellColumnManagerRow3Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow3Suffix
        '
        Me.cellColumnManagerRow3Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow3Attendees
        '
        Me.cellColumnManagerRow3Attendees.Initialize("Attendees")
        '
        'cellColumnManagerRow3OrgProfileID
        '
        Me.cellColumnManagerRow3OrgProfileID.Initialize("OrgProfileID")
        '
        'cellColumnManagerRow3Paid
        '
        Me.cellColumnManagerRow3Paid.Initialize("Paid")
        '
        'cellColumnManagerRow3Attended
        '
        Me.cellColumnManagerRow3Attended.Initialize("Attended")
        '
        'cellColumnManagerRow3EventPriceID
        '
        Me.cellColumnManagerRow3EventPriceID.Initialize("EventPriceID")
        '
        'cellColumnManagerRow3Amount
        '
        Me.cellColumnManagerRow3Amount.Initialize("Amount")
        '
        'cellColumnManagerRow3OrgInd
        '
        Me.cellColumnManagerRow3OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow3OrgName
        '
        Me.cellColumnManagerRow3OrgName.Initialize("OrgName")
        '
        'daEventAttendees
        '
        Me.daEventAttendees.SelectCommand = Me.SqlSelectCommand21
        Me.daEventAttendees.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventAttendees", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventName", "EventName"), New System.Data.Common.DataColumnMapping("EventDate", "EventDate"), New System.Data.Common.DataColumnMapping("AttendeeID", "AttendeeID"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("FName", "FName"), New System.Data.Common.DataColumnMapping("MI", "MI"), New System.Data.Common.DataColumnMapping("LName", "LName"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Attended", "Attended"), New System.Data.Common.DataColumnMapping("Custom1", "Custom1"), New System.Data.Common.DataColumnMapping("Custom2", "Custom2"), New System.Data.Common.DataColumnMapping("Custom3", "Custom3"), New System.Data.Common.DataColumnMapping("Custom4", "Custom4"), New System.Data.Common.DataColumnMapping("Custom5", "Custom5"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        '
        'SqlSelectCommand21
        '
        Me.SqlSelectCommand21.CommandText = resources.GetString("SqlSelectCommand21.CommandText")
        Me.SqlSelectCommand21.Connection = Me.SqlConnection1
        '
        'cmdExcelEvents
        '
        Me.cmdExcelEvents.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelEvents.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelEvents.Image = CType(resources.GetObject("cmdExcelEvents.Image"), System.Drawing.Image)
        Me.cmdExcelEvents.Location = New System.Drawing.Point(629, 6)
        Me.cmdExcelEvents.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelEvents.Name = "cmdExcelEvents"
        Me.cmdExcelEvents.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelEvents.TabIndex = 40
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(-2, 6)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(198, 15)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "EVENT ITEMS SIGNED UP FOR:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(427, 199)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 15)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Total Events Attended:"
        '
        'txtEventAttendance
        '
        Me.txtEventAttendance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEventAttendance.Location = New System.Drawing.Point(551, 195)
        Me.txtEventAttendance.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtEventAttendance.Name = "txtEventAttendance"
        Me.txtEventAttendance.ReadOnly = True
        Me.txtEventAttendance.Size = New System.Drawing.Size(79, 20)
        Me.txtEventAttendance.TabIndex = 39
        Me.txtEventAttendance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dteEventStartDate
        '
        Me.dteEventStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteEventStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEventStartDate.Location = New System.Drawing.Point(134, 218)
        Me.dteEventStartDate.Name = "dteEventStartDate"
        Me.dteEventStartDate.Size = New System.Drawing.Size(96, 20)
        Me.dteEventStartDate.TabIndex = 45
        '
        'dteEventEndDate
        '
        Me.dteEventEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteEventEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEventEndDate.Location = New System.Drawing.Point(268, 218)
        Me.dteEventEndDate.Name = "dteEventEndDate"
        Me.dteEventEndDate.Size = New System.Drawing.Size(96, 20)
        Me.dteEventEndDate.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(236, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "And"
        '
        'cmdRefreshEventAttendance
        '
        Me.cmdRefreshEventAttendance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRefreshEventAttendance.Location = New System.Drawing.Point(381, 217)
        Me.cmdRefreshEventAttendance.Name = "cmdRefreshEventAttendance"
        Me.cmdRefreshEventAttendance.Size = New System.Drawing.Size(64, 21)
        Me.cmdRefreshEventAttendance.TabIndex = 49
        Me.cmdRefreshEventAttendance.Text = "Refresh"
        Me.cmdRefreshEventAttendance.UseVisualStyleBackColor = True
        '
        'txtCEUCount
        '
        Me.txtCEUCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEUCount.Location = New System.Drawing.Point(551, 219)
        Me.txtCEUCount.Name = "txtCEUCount"
        Me.txtCEUCount.ReadOnly = True
        Me.txtCEUCount.Size = New System.Drawing.Size(79, 20)
        Me.txtCEUCount.TabIndex = 50
        Me.txtCEUCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(486, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "CEU Total:"
        '
        'chkAttendanceDateFilter
        '
        Me.chkAttendanceDateFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAttendanceDateFilter.AutoSize = True
        Me.chkAttendanceDateFilter.Location = New System.Drawing.Point(12, 221)
        Me.chkAttendanceDateFilter.Name = "chkAttendanceDateFilter"
        Me.chkAttendanceDateFilter.Size = New System.Drawing.Size(116, 17)
        Me.chkAttendanceDateFilter.TabIndex = 52
        Me.chkAttendanceDateFilter.Text = "Filter by date range"
        Me.chkAttendanceDateFilter.UseVisualStyleBackColor = True
        '
        'frmProfilesMainEvents
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(650, 435)
        Me.Controls.Add(Me.chkAttendanceDateFilter)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCEUCount)
        Me.Controls.Add(Me.cmdRefreshEventAttendance)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEventEndDate)
        Me.Controls.Add(Me.dteEventStartDate)
        Me.Controls.Add(Me.cmdExcelAttendee)
        Me.Controls.Add(Me.dgEventAttendees)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.dgEventSignUps)
        Me.Controls.Add(Me.cmdExcelEvents)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtEventAttendance)
        Me.Name = "frmProfilesMainEvents"
        Me.Text = "frmProfilesMainEvents"
        CType(Me.DsProfileEventSignUps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgEventAttendees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileEventAttendees1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgEventSignUps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
