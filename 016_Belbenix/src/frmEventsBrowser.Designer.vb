Imports BelreNo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsBrowser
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

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventsBrowser))
        Me.DsEvents1 = New Belbenix.dsEvents()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblKeyword = New System.Windows.Forms.Label()
        Me.daEvents = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgEvents = New Xceed.Grid.GridControl()
        Me.colEventId = New Xceed.Grid.DataBoundColumn()
        Me.colEventTime = New Xceed.Grid.DataBoundColumn()
        Me.colEndTime = New Xceed.Grid.DataBoundColumn()
        Me.colEventDate = New Xceed.Grid.DataBoundColumn()
        Me.colEventEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colEventType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colLocation = New Xceed.Grid.DataBoundColumn()
        Me.colPhone = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colRelatedWebsite = New Xceed.Grid.DataBoundColumn()
        Me.colEventName = New Xceed.Grid.DataBoundColumn()
        Me.colMaxAttendees = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colOrgEvent = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colMembersOnly = New Xceed.Grid.DataBoundColumn()
        Me.colInternal = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colClosed = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colDisableRegistration = New Xceed.Grid.DataBoundColumn()
        Me.colSendQuestionsToEmail = New Xceed.Grid.DataBoundColumn()
        Me.colSpecialRegistrationURL = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.colFreeEvent = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptAmex = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptMasterCard = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptVisa = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptDiscover = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptBillSignUp = New Xceed.Grid.DataBoundColumn()
        Me.colAcceptPayAtDoor = New Xceed.Grid.DataBoundColumn()
        Me.colMapLink = New Xceed.Grid.DataBoundColumn()
        Me.colWeatherLink = New Xceed.Grid.DataBoundColumn()
        Me.colEntityID = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmationMessage = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1EventId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventTime = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndTime = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventEndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Location = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RelatedWebsite = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MaxAttendees = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgEvent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MembersOnly = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Internal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Closed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DisableRegistration = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SendQuestionsToEmail = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SpecialRegistrationURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FreeEvent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptAmex = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptMasterCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptVisa = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptDiscover = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptBillSignUp = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AcceptPayAtDoor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MapLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WeatherLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EntityID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmationMessage = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1EventId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventTime = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndTime = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventEndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Location = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RelatedWebsite = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MaxAttendees = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgEvent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MembersOnly = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Internal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DisableRegistration = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SendQuestionsToEmail = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SpecialRegistrationURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FreeEvent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptAmex = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptMasterCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptVisa = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptDiscover = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptBillSignUp = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AcceptPayAtDoor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MapLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WeatherLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EntityID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmationMessage = New Xceed.Grid.ColumnManagerCell()
        Me.ddEntity = New System.Windows.Forms.ComboBox()
        Me.lblEntity = New System.Windows.Forms.Label()
        Me.chkUseExistingEventMain = New System.Windows.Forms.CheckBox()
        CType(Me.DsEvents1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsEvents1
        '
        Me.DsEvents1.DataSetName = "dsEvents"
        Me.DsEvents1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEvents1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(142, 103)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 8
        Me.cmdSelect.Text = "Select"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(14, 103)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 7
        Me.cmdPreview.Text = "Preview"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(344, 24)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Select Events to work with:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(236, 64)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(281, 22)
        Me.txtSearch.TabIndex = 20
        '
        'lblKeyword
        '
        Me.lblKeyword.Location = New System.Drawing.Point(236, 48)
        Me.lblKeyword.Name = "lblKeyword"
        Me.lblKeyword.Size = New System.Drawing.Size(184, 16)
        Me.lblKeyword.TabIndex = 22
        Me.lblKeyword.Text = "Search By Event Name"
        '
        'daEvents
        '
        Me.daEvents.DeleteCommand = Me.SqlDeleteCommand1
        Me.daEvents.InsertCommand = Me.SqlInsertCommand1
        Me.daEvents.SelectCommand = Me.SqlSelectCommand1
        Me.daEvents.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventId", "EventId"), New System.Data.Common.DataColumnMapping("EventTime", "EventTime"), New System.Data.Common.DataColumnMapping("EventDate", "EventDate"), New System.Data.Common.DataColumnMapping("EventType", "EventType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Location", "Location"), New System.Data.Common.DataColumnMapping("RevenueType", "RevenueType"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("RelatedWebsite", "RelatedWebsite"), New System.Data.Common.DataColumnMapping("EventName", "EventName"), New System.Data.Common.DataColumnMapping("PriceMember", "PriceMember"), New System.Data.Common.DataColumnMapping("PriceNonMember", "PriceNonMember")})})
        Me.daEvents.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_EventId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Location", System.Data.SqlDbType.NVarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PriceMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceMember", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PriceNonMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceNonMember", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RelatedWebsite", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RevenueType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RevenueType", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventTime", System.Data.SqlDbType.NVarChar, 50, "EventTime"), New System.Data.SqlClient.SqlParameter("@EventDate", System.Data.SqlDbType.DateTime, 8, "EventDate"), New System.Data.SqlClient.SqlParameter("@EventType", System.Data.SqlDbType.NVarChar, 100, "EventType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Location", System.Data.SqlDbType.NVarChar, 2000, "Location"), New System.Data.SqlClient.SqlParameter("@RevenueType", System.Data.SqlDbType.NVarChar, 50, "RevenueType"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email"), New System.Data.SqlClient.SqlParameter("@RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, "RelatedWebsite"), New System.Data.SqlClient.SqlParameter("@EventName", System.Data.SqlDbType.NVarChar, 254, "EventName"), New System.Data.SqlClient.SqlParameter("@PriceMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceMember", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@PriceNonMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceNonMember", System.Data.DataRowVersion.Current, Nothing)})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT EventId, EventTime, EventDate, EventType, Descr, DateCreated, DateChanged," & _
    " Location, RevenueType, Phone, Email, RelatedWebsite, EventName, PriceMember, Pri" & _
    "ceNonMember FROM EventList"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventTime", System.Data.SqlDbType.NVarChar, 50, "EventTime"), New System.Data.SqlClient.SqlParameter("@EventDate", System.Data.SqlDbType.DateTime, 8, "EventDate"), New System.Data.SqlClient.SqlParameter("@EventType", System.Data.SqlDbType.NVarChar, 100, "EventType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Location", System.Data.SqlDbType.NVarChar, 2000, "Location"), New System.Data.SqlClient.SqlParameter("@RevenueType", System.Data.SqlDbType.NVarChar, 50, "RevenueType"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email"), New System.Data.SqlClient.SqlParameter("@RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, "RelatedWebsite"), New System.Data.SqlClient.SqlParameter("@EventName", System.Data.SqlDbType.NVarChar, 254, "EventName"), New System.Data.SqlClient.SqlParameter("@PriceMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceMember", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@PriceNonMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceNonMember", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Location", System.Data.SqlDbType.NVarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PriceMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceMember", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PriceNonMember", System.Data.SqlDbType.Decimal, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(0, Byte), "PriceNonMember", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RelatedWebsite", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RevenueType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RevenueType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@EventId", System.Data.SqlDbType.Int, 4, "EventId")})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(16, 64)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(104, 22)
        Me.dteStartDate.TabIndex = 24
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(126, 64)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(104, 22)
        Me.dteEndDate.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(126, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "End Date"
        '
        'dgEvents
        '
        Me.dgEvents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgEvents.Columns.Add(Me.colEventId)
        Me.dgEvents.Columns.Add(Me.colEventTime)
        Me.dgEvents.Columns.Add(Me.colEndTime)
        Me.dgEvents.Columns.Add(Me.colEventDate)
        Me.dgEvents.Columns.Add(Me.colEventEndDate)
        Me.dgEvents.Columns.Add(Me.colEventType)
        Me.dgEvents.Columns.Add(Me.colDescr)
        Me.dgEvents.Columns.Add(Me.colDateCreated)
        Me.dgEvents.Columns.Add(Me.colDateChanged)
        Me.dgEvents.Columns.Add(Me.colLocation)
        Me.dgEvents.Columns.Add(Me.colPhone)
        Me.dgEvents.Columns.Add(Me.colEmail)
        Me.dgEvents.Columns.Add(Me.colRelatedWebsite)
        Me.dgEvents.Columns.Add(Me.colEventName)
        Me.dgEvents.Columns.Add(Me.colMaxAttendees)
        Me.dgEvents.Columns.Add(Me.colAddress1)
        Me.dgEvents.Columns.Add(Me.colAddress2)
        Me.dgEvents.Columns.Add(Me.colCity)
        Me.dgEvents.Columns.Add(Me.colState)
        Me.dgEvents.Columns.Add(Me.colZip)
        Me.dgEvents.Columns.Add(Me.colZipExt)
        Me.dgEvents.Columns.Add(Me.colOrgEvent)
        Me.dgEvents.Columns.Add(Me.colIsPublic)
        Me.dgEvents.Columns.Add(Me.colMembersOnly)
        Me.dgEvents.Columns.Add(Me.colInternal)
        Me.dgEvents.Columns.Add(Me.colProfileID)
        Me.dgEvents.Columns.Add(Me.colClosed)
        Me.dgEvents.Columns.Add(Me.colAssignedTo)
        Me.dgEvents.Columns.Add(Me.colDisableRegistration)
        Me.dgEvents.Columns.Add(Me.colSendQuestionsToEmail)
        Me.dgEvents.Columns.Add(Me.colSpecialRegistrationURL)
        Me.dgEvents.Columns.Add(Me.colProjectID)
        Me.dgEvents.Columns.Add(Me.colFreeEvent)
        Me.dgEvents.Columns.Add(Me.colAcceptAmex)
        Me.dgEvents.Columns.Add(Me.colAcceptMasterCard)
        Me.dgEvents.Columns.Add(Me.colAcceptVisa)
        Me.dgEvents.Columns.Add(Me.colAcceptDiscover)
        Me.dgEvents.Columns.Add(Me.colAcceptBillSignUp)
        Me.dgEvents.Columns.Add(Me.colAcceptPayAtDoor)
        Me.dgEvents.Columns.Add(Me.colMapLink)
        Me.dgEvents.Columns.Add(Me.colWeatherLink)
        Me.dgEvents.Columns.Add(Me.colEntityID)
        Me.dgEvents.Columns.Add(Me.colConfirmationMessage)
        Me.dgEvents.DataMember = "EventList"
        Me.dgEvents.DataRowTemplate = Me.dataRowTemplate1
        Me.dgEvents.DataSource = Me.DsEvents1
        Me.dgEvents.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgEvents.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgEvents.Location = New System.Drawing.Point(16, 133)
        Me.dgEvents.Name = "dgEvents"
        Me.dgEvents.ReadOnly = True
        Me.dgEvents.Size = New System.Drawing.Size(742, 428)
        Me.dgEvents.TabIndex = 27
        '
        'colEventId
        '
        Me.colEventId.Title = "EventID"
        Me.colEventId.VisibleIndex = 4
        Me.colEventId.Initialize("EventId")
        '
        'colEventTime
        '
        Me.colEventTime.Title = "Event Start Time"
        Me.colEventTime.VisibleIndex = 5
        Me.colEventTime.Width = 135
        Me.colEventTime.Initialize("EventTime")
        '
        'colEndTime
        '
        Me.colEndTime.Title = "Event End Time"
        Me.colEndTime.Visible = False
        Me.colEndTime.VisibleIndex = 6
        Me.colEndTime.Width = 114
        Me.colEndTime.Initialize("EndTime")
        '
        'colEventDate
        '
        Me.colEventDate.FormatSpecifier = "d"
        Me.colEventDate.Title = "Event Start Date"
        Me.colEventDate.VisibleIndex = 1
        Me.colEventDate.Width = 125
        Me.colEventDate.Initialize("EventDate")
        '
        'colEventEndDate
        '
        Me.colEventEndDate.FormatSpecifier = "d"
        Me.colEventEndDate.Title = "Event End Date"
        Me.colEventEndDate.Visible = False
        Me.colEventEndDate.VisibleIndex = 7
        Me.colEventEndDate.Width = 121
        Me.colEventEndDate.Initialize("EventEndDate")
        '
        'colEventType
        '
        Me.colEventType.Title = "Event Type"
        Me.colEventType.VisibleIndex = 2
        Me.colEventType.Width = 315
        Me.colEventType.Initialize("EventType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 3
        Me.colDescr.Width = 292
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 8
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 9
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colLocation
        '
        Me.colLocation.Title = "Location"
        Me.colLocation.VisibleIndex = 10
        Me.colLocation.Initialize("Location")
        '
        'colPhone
        '
        Me.colPhone.Title = "Phone"
        Me.colPhone.VisibleIndex = 11
        Me.colPhone.Initialize("Phone")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 12
        Me.colEmail.Width = 253
        Me.colEmail.Initialize("Email")
        '
        'colRelatedWebsite
        '
        Me.colRelatedWebsite.Title = "Related Website"
        Me.colRelatedWebsite.VisibleIndex = 13
        Me.colRelatedWebsite.Width = 185
        Me.colRelatedWebsite.Initialize("RelatedWebsite")
        '
        'colEventName
        '
        Me.colEventName.Title = "Event Name"
        Me.colEventName.VisibleIndex = 0
        Me.colEventName.Width = 328
        Me.colEventName.Initialize("EventName")
        '
        'colMaxAttendees
        '
        Me.colMaxAttendees.Title = "Max Attendees"
        Me.colMaxAttendees.VisibleIndex = 14
        Me.colMaxAttendees.Width = 130
        Me.colMaxAttendees.Initialize("MaxAttendees")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address 1"
        Me.colAddress1.VisibleIndex = 15
        Me.colAddress1.Width = 198
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address 2"
        Me.colAddress2.VisibleIndex = 16
        Me.colAddress2.Width = 198
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 17
        Me.colCity.Width = 146
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 18
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 19
        Me.colZip.Width = 120
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 20
        Me.colZipExt.Initialize("ZipExt")
        '
        'colOrgEvent
        '
        Me.colOrgEvent.Title = "OrgEvent"
        Me.colOrgEvent.VisibleIndex = 21
        Me.colOrgEvent.Initialize("OrgEvent")
        '
        'colIsPublic
        '
        Me.colIsPublic.Title = "IsPublic"
        Me.colIsPublic.VisibleIndex = 22
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colMembersOnly
        '
        Me.colMembersOnly.Title = "MembersOnly"
        Me.colMembersOnly.VisibleIndex = 23
        Me.colMembersOnly.Initialize("MembersOnly")
        '
        'colInternal
        '
        Me.colInternal.Title = "Internal"
        Me.colInternal.VisibleIndex = 24
        Me.colInternal.Initialize("Internal")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 25
        Me.colProfileID.Initialize("ProfileID")
        '
        'colClosed
        '
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 26
        Me.colClosed.Initialize("Closed")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 27
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colDisableRegistration
        '
        Me.colDisableRegistration.Title = "Disable Registration"
        Me.colDisableRegistration.VisibleIndex = 28
        Me.colDisableRegistration.Width = 198
        Me.colDisableRegistration.Initialize("DisableRegistration")
        '
        'colSendQuestionsToEmail
        '
        Me.colSendQuestionsToEmail.Title = "Send Questions To Email"
        Me.colSendQuestionsToEmail.VisibleIndex = 29
        Me.colSendQuestionsToEmail.Width = 231
        Me.colSendQuestionsToEmail.Initialize("SendQuestionsToEmail")
        '
        'colSpecialRegistrationURL
        '
        Me.colSpecialRegistrationURL.Title = "Special Registration URL"
        Me.colSpecialRegistrationURL.VisibleIndex = 30
        Me.colSpecialRegistrationURL.Width = 209
        Me.colSpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'colProjectID
        '
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.VisibleIndex = 31
        Me.colProjectID.Initialize("ProjectID")
        '
        'colFreeEvent
        '
        Me.colFreeEvent.Title = "Free Event"
        Me.colFreeEvent.VisibleIndex = 32
        Me.colFreeEvent.Initialize("FreeEvent")
        '
        'colAcceptAmex
        '
        Me.colAcceptAmex.Title = "Accept Amex"
        Me.colAcceptAmex.VisibleIndex = 33
        Me.colAcceptAmex.Initialize("AcceptAmex")
        '
        'colAcceptMasterCard
        '
        Me.colAcceptMasterCard.Title = "Accept MasterCard"
        Me.colAcceptMasterCard.VisibleIndex = 34
        Me.colAcceptMasterCard.Width = 164
        Me.colAcceptMasterCard.Initialize("AcceptMasterCard")
        '
        'colAcceptVisa
        '
        Me.colAcceptVisa.Title = "Accept Visa"
        Me.colAcceptVisa.VisibleIndex = 35
        Me.colAcceptVisa.Initialize("AcceptVisa")
        '
        'colAcceptDiscover
        '
        Me.colAcceptDiscover.Title = "Accept Discover"
        Me.colAcceptDiscover.VisibleIndex = 36
        Me.colAcceptDiscover.Width = 149
        Me.colAcceptDiscover.Initialize("AcceptDiscover")
        '
        'colAcceptBillSignUp
        '
        Me.colAcceptBillSignUp.Title = "Accept Bill Sign Up"
        Me.colAcceptBillSignUp.VisibleIndex = 37
        Me.colAcceptBillSignUp.Width = 168
        Me.colAcceptBillSignUp.Initialize("AcceptBillSignUp")
        '
        'colAcceptPayAtDoor
        '
        Me.colAcceptPayAtDoor.Title = "Accept Pay At Door"
        Me.colAcceptPayAtDoor.VisibleIndex = 38
        Me.colAcceptPayAtDoor.Width = 141
        Me.colAcceptPayAtDoor.Initialize("AcceptPayAtDoor")
        '
        'colMapLink
        '
        Me.colMapLink.Title = "Map Link"
        Me.colMapLink.VisibleIndex = 39
        Me.colMapLink.Width = 204
        Me.colMapLink.Initialize("MapLink")
        '
        'colWeatherLink
        '
        Me.colWeatherLink.Title = "Weather Link"
        Me.colWeatherLink.VisibleIndex = 40
        Me.colWeatherLink.Width = 268
        Me.colWeatherLink.Initialize("WeatherLink")
        '
        'colEntityID
        '
        Me.colEntityID.Title = "EntityID"
        Me.colEntityID.VisibleIndex = 41
        Me.colEntityID.Initialize("EntityID")
        '
        'colConfirmationMessage
        '
        Me.colConfirmationMessage.Title = "ConfirmationMessage"
        Me.colConfirmationMessage.VisibleIndex = 42
        Me.colConfirmationMessage.Initialize("ConfirmationMessage")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventId)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventTime)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndTime)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventEndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Location)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Phone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RelatedWebsite)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MaxAttendees)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgEvent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsPublic)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MembersOnly)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Internal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Closed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DisableRegistration)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SendQuestionsToEmail)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SpecialRegistrationURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FreeEvent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptAmex)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptMasterCard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptVisa)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptDiscover)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptBillSignUp)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AcceptPayAtDoor)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MapLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WeatherLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EntityID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ConfirmationMessage)
        '
        'celldataRowTemplate1EventId
        '
        Me.celldataRowTemplate1EventId.Initialize("EventId")
        '
        'celldataRowTemplate1EventTime
        '
        Me.celldataRowTemplate1EventTime.Initialize("EventTime")
        '
        'celldataRowTemplate1EndTime
        '
        Me.celldataRowTemplate1EndTime.Initialize("EndTime")
        '
        'celldataRowTemplate1EventDate
        '
        Me.celldataRowTemplate1EventDate.Initialize("EventDate")
        '
        'celldataRowTemplate1EventEndDate
        '
        Me.celldataRowTemplate1EventEndDate.Initialize("EventEndDate")
        '
        'celldataRowTemplate1EventType
        '
        Me.celldataRowTemplate1EventType.Initialize("EventType")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1Location
        '
        Me.celldataRowTemplate1Location.Initialize("Location")
        '
        'celldataRowTemplate1Phone
        '
        Me.celldataRowTemplate1Phone.Initialize("Phone")
        '
        'celldataRowTemplate1Email
        '
        Me.celldataRowTemplate1Email.Initialize("Email")
        '
        'celldataRowTemplate1RelatedWebsite
        '
        Me.celldataRowTemplate1RelatedWebsite.Initialize("RelatedWebsite")
        '
        'celldataRowTemplate1EventName
        '
        Me.celldataRowTemplate1EventName.Initialize("EventName")
        '
        'celldataRowTemplate1MaxAttendees
        '
        Me.celldataRowTemplate1MaxAttendees.Initialize("MaxAttendees")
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
        'celldataRowTemplate1OrgEvent
        '
        Me.celldataRowTemplate1OrgEvent.Initialize("OrgEvent")
        '
        'celldataRowTemplate1IsPublic
        '
        Me.celldataRowTemplate1IsPublic.Initialize("IsPublic")
        '
        'celldataRowTemplate1MembersOnly
        '
        Me.celldataRowTemplate1MembersOnly.Initialize("MembersOnly")
        '
        'celldataRowTemplate1Internal
        '
        Me.celldataRowTemplate1Internal.Initialize("Internal")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1Closed
        '
        Me.celldataRowTemplate1Closed.Initialize("Closed")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1DisableRegistration
        '
        Me.celldataRowTemplate1DisableRegistration.Initialize("DisableRegistration")
        '
        'celldataRowTemplate1SendQuestionsToEmail
        '
        Me.celldataRowTemplate1SendQuestionsToEmail.Initialize("SendQuestionsToEmail")
        '
        'celldataRowTemplate1SpecialRegistrationURL
        '
        Me.celldataRowTemplate1SpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'celldataRowTemplate1ProjectID
        '
        Me.celldataRowTemplate1ProjectID.Initialize("ProjectID")
        '
        'celldataRowTemplate1FreeEvent
        '
        Me.celldataRowTemplate1FreeEvent.Initialize("FreeEvent")
        '
        'celldataRowTemplate1AcceptAmex
        '
        Me.celldataRowTemplate1AcceptAmex.Initialize("AcceptAmex")
        '
        'celldataRowTemplate1AcceptMasterCard
        '
        Me.celldataRowTemplate1AcceptMasterCard.Initialize("AcceptMasterCard")
        '
        'celldataRowTemplate1AcceptVisa
        '
        Me.celldataRowTemplate1AcceptVisa.Initialize("AcceptVisa")
        '
        'celldataRowTemplate1AcceptDiscover
        '
        Me.celldataRowTemplate1AcceptDiscover.Initialize("AcceptDiscover")
        '
        'celldataRowTemplate1AcceptBillSignUp
        '
        Me.celldataRowTemplate1AcceptBillSignUp.Initialize("AcceptBillSignUp")
        '
        'celldataRowTemplate1AcceptPayAtDoor
        '
        Me.celldataRowTemplate1AcceptPayAtDoor.Initialize("AcceptPayAtDoor")
        '
        'celldataRowTemplate1MapLink
        '
        Me.celldataRowTemplate1MapLink.Initialize("MapLink")
        '
        'celldataRowTemplate1WeatherLink
        '
        Me.celldataRowTemplate1WeatherLink.Initialize("WeatherLink")
        '
        'celldataRowTemplate1EntityID
        '
        Me.celldataRowTemplate1EntityID.Initialize("EntityID")
        '
        'celldataRowTemplate1ConfirmationMessage
        '
        Me.celldataRowTemplate1ConfirmationMessage.Initialize("ConfirmationMessage")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventId)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventTime)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndTime)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventEndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Location)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Phone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RelatedWebsite)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MaxAttendees)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgEvent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsPublic)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MembersOnly)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Internal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Closed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DisableRegistration)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SendQuestionsToEmail)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SpecialRegistrationURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FreeEvent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptAmex)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptMasterCard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptVisa)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptDiscover)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptBillSignUp)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AcceptPayAtDoor)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MapLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WeatherLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EntityID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ConfirmationMessage)
        '
        'cellColumnManagerRow1EventId
        '
        Me.cellColumnManagerRow1EventId.Initialize("EventId")
        '
        'cellColumnManagerRow1EventTime
        '
        Me.cellColumnManagerRow1EventTime.Initialize("EventTime")
        '
        'cellColumnManagerRow1EndTime
        '
        Me.cellColumnManagerRow1EndTime.Initialize("EndTime")
        '
        'cellColumnManagerRow1EventDate
        '
        Me.cellColumnManagerRow1EventDate.Initialize("EventDate")
        '
        'cellColumnManagerRow1EventEndDate
        '
        Me.cellColumnManagerRow1EventEndDate.Initialize("EventEndDate")
        '
        'cellColumnManagerRow1EventType
        '
        Me.cellColumnManagerRow1EventType.Initialize("EventType")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1Location
        '
        Me.cellColumnManagerRow1Location.Initialize("Location")
        '
        'cellColumnManagerRow1Phone
        '
        Me.cellColumnManagerRow1Phone.Initialize("Phone")
        '
        'cellColumnManagerRow1Email
        '
        Me.cellColumnManagerRow1Email.Initialize("Email")
        '
        'cellColumnManagerRow1RelatedWebsite
        '
        Me.cellColumnManagerRow1RelatedWebsite.Initialize("RelatedWebsite")
        '
        'cellColumnManagerRow1EventName
        '
        Me.cellColumnManagerRow1EventName.Initialize("EventName")
        '
        'cellColumnManagerRow1MaxAttendees
        '
        Me.cellColumnManagerRow1MaxAttendees.Initialize("MaxAttendees")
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
        'cellColumnManagerRow1OrgEvent
        '
        Me.cellColumnManagerRow1OrgEvent.Initialize("OrgEvent")
        '
        'cellColumnManagerRow1IsPublic
        '
        Me.cellColumnManagerRow1IsPublic.Initialize("IsPublic")
        '
        'cellColumnManagerRow1MembersOnly
        '
        Me.cellColumnManagerRow1MembersOnly.Initialize("MembersOnly")
        '
        'cellColumnManagerRow1Internal
        '
        Me.cellColumnManagerRow1Internal.Initialize("Internal")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1Closed
        '
        Me.cellColumnManagerRow1Closed.Initialize("Closed")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1DisableRegistration
        '
        Me.cellColumnManagerRow1DisableRegistration.Initialize("DisableRegistration")
        '
        'cellColumnManagerRow1SendQuestionsToEmail
        '
        Me.cellColumnManagerRow1SendQuestionsToEmail.Initialize("SendQuestionsToEmail")
        '
        'cellColumnManagerRow1SpecialRegistrationURL
        '
        Me.cellColumnManagerRow1SpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'cellColumnManagerRow1ProjectID
        '
        Me.cellColumnManagerRow1ProjectID.Initialize("ProjectID")
        '
        'cellColumnManagerRow1FreeEvent
        '
        Me.cellColumnManagerRow1FreeEvent.Initialize("FreeEvent")
        '
        'cellColumnManagerRow1AcceptAmex
        '
        Me.cellColumnManagerRow1AcceptAmex.Initialize("AcceptAmex")
        '
        'cellColumnManagerRow1AcceptMasterCard
        '
        Me.cellColumnManagerRow1AcceptMasterCard.Initialize("AcceptMasterCard")
        '
        'cellColumnManagerRow1AcceptVisa
        '
        Me.cellColumnManagerRow1AcceptVisa.Initialize("AcceptVisa")
        '
        'cellColumnManagerRow1AcceptDiscover
        '
        Me.cellColumnManagerRow1AcceptDiscover.Initialize("AcceptDiscover")
        '
        'cellColumnManagerRow1AcceptBillSignUp
        '
        Me.cellColumnManagerRow1AcceptBillSignUp.Initialize("AcceptBillSignUp")
        '
        'cellColumnManagerRow1AcceptPayAtDoor
        '
        Me.cellColumnManagerRow1AcceptPayAtDoor.Initialize("AcceptPayAtDoor")
        '
        'cellColumnManagerRow1MapLink
        '
        Me.cellColumnManagerRow1MapLink.Initialize("MapLink")
        '
        'cellColumnManagerRow1WeatherLink
        '
        Me.cellColumnManagerRow1WeatherLink.Initialize("WeatherLink")
        '
        'cellColumnManagerRow1EntityID
        '
        Me.cellColumnManagerRow1EntityID.Initialize("EntityID")
        '
        'cellColumnManagerRow1ConfirmationMessage
        '
        Me.cellColumnManagerRow1ConfirmationMessage.Initialize("ConfirmationMessage")
        '
        'ddEntity
        '
        Me.ddEntity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddEntity.FormattingEnabled = True
        Me.ddEntity.Location = New System.Drawing.Point(523, 64)
        Me.ddEntity.Name = "ddEntity"
        Me.ddEntity.Size = New System.Drawing.Size(232, 22)
        Me.ddEntity.TabIndex = 28
        '
        'lblEntity
        '
        Me.lblEntity.Location = New System.Drawing.Point(523, 48)
        Me.lblEntity.Name = "lblEntity"
        Me.lblEntity.Size = New System.Drawing.Size(96, 16)
        Me.lblEntity.TabIndex = 29
        Me.lblEntity.Text = "Entity"
        '
        'chkUseExistingEventMain
        '
        Me.chkUseExistingEventMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseExistingEventMain.AutoSize = True
        Me.chkUseExistingEventMain.Checked = True
        Me.chkUseExistingEventMain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseExistingEventMain.Location = New System.Drawing.Point(16, 580)
        Me.chkUseExistingEventMain.Name = "chkUseExistingEventMain"
        Me.chkUseExistingEventMain.Size = New System.Drawing.Size(302, 18)
        Me.chkUseExistingEventMain.TabIndex = 30
        Me.chkUseExistingEventMain.Text = "Use existing Event Main Window if available"
        Me.chkUseExistingEventMain.UseVisualStyleBackColor = True
        '
        'frmEventsBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(770, 610)
        Me.Controls.Add(Me.chkUseExistingEventMain)
        Me.Controls.Add(Me.lblEntity)
        Me.Controls.Add(Me.ddEntity)
        Me.Controls.Add(Me.dgEvents)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblKeyword)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEventsBrowser"
        Me.Text = "Events Selector"
        CType(Me.DsEvents1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblKeyword As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsEvents1 As Belbenix.dsEvents
    Friend WithEvents daEvents As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgEvents As Xceed.Grid.GridControl
    Friend WithEvents colEventId As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventTime As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEndTime As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLocation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRelatedWebsite As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMaxAttendees As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOrgEvent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIsPublic As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMembersOnly As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInternal As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDisableRegistration As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSendQuestionsToEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSpecialRegistrationURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFreeEvent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptAmex As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptMasterCard As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptVisa As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptDiscover As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptBillSignUp As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAcceptPayAtDoor As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMapLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWeatherLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1EventId As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventTime As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EndTime As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventEndDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Location As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Phone As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Email As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RelatedWebsite As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MaxAttendees As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ZipExt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1OrgEvent As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1IsPublic As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MembersOnly As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Internal As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Closed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DisableRegistration As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SendQuestionsToEmail As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SpecialRegistrationURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FreeEvent As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptAmex As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptMasterCard As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptVisa As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptDiscover As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptBillSignUp As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AcceptPayAtDoor As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MapLink As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1WeatherLink As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1EventId As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventTime As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EndTime As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventEndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Location As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Phone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RelatedWebsite As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MaxAttendees As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1OrgEvent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1IsPublic As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MembersOnly As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Internal As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Closed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DisableRegistration As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SendQuestionsToEmail As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SpecialRegistrationURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FreeEvent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptAmex As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptMasterCard As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptVisa As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptDiscover As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptBillSignUp As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AcceptPayAtDoor As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MapLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddEntity As System.Windows.Forms.ComboBox
    Friend WithEvents lblEntity As System.Windows.Forms.Label
    Friend WithEvents colEntityID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1EntityID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1EntityID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colConfirmationMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ConfirmationMessage As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ConfirmationMessage As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkUseExistingEventMain As System.Windows.Forms.CheckBox
    Friend WithEvents cellColumnManagerRow1WeatherLink As Xceed.Grid.ColumnManagerCell

End Class
