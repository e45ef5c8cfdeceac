<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsHT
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

    Friend WithEvents dgEventsHT As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents daEventsHT As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsEventsHT1 As dsEventsHT
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colEventID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventID As Xceed.Grid.DataCell
    Friend WithEvents colEventTime As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventTime As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventTime As Xceed.Grid.DataCell
    Friend WithEvents colEndTime As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EndTime As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EndTime As Xceed.Grid.DataCell
    Friend WithEvents colEventDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventDate As Xceed.Grid.DataCell
    Friend WithEvents colEventEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventEndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventEndDate As Xceed.Grid.DataCell
    Friend WithEvents colEventType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventType As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colLocation As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Location As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Location As Xceed.Grid.DataCell
    Friend WithEvents colPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Phone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Phone As Xceed.Grid.DataCell
    Friend WithEvents colEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Email As Xceed.Grid.DataCell
    Friend WithEvents colRelatedWebsite As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1RelatedWebsite As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1RelatedWebsite As Xceed.Grid.DataCell
    Friend WithEvents colEventName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventName As Xceed.Grid.DataCell
    Friend WithEvents colMaxAttendees As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1MaxAttendees As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1MaxAttendees As Xceed.Grid.DataCell
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents colZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ZipExt As Xceed.Grid.DataCell
    Friend WithEvents colSpecialRegistrationURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SpecialRegistrationURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1SpecialRegistrationURL As Xceed.Grid.DataCell
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colSponsorMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SponsorMessage As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colSponsorLogoURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SponsorLogoURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colSponsorWebsite As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SponsorWebsite As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colSponsorName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SponsorName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1SponsorMessage As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SponsorLogoURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SponsorWebsite As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SponsorName As Xceed.Grid.DataCell
    Friend WithEvents colMapLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1MapLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colWeatherLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1WeatherLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1MapLink As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1WeatherLink As Xceed.Grid.DataCell
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colApproved As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Approved As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colRejected As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Rejected As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents chkRejected As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventsHT))
        Me.dgEventsHT = New Xceed.Grid.GridControl()
        Me.colEventID = New Xceed.Grid.DataBoundColumn()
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
        Me.colSpecialRegistrationURL = New Xceed.Grid.DataBoundColumn()
        Me.colSponsorMessage = New Xceed.Grid.DataBoundColumn()
        Me.colSponsorLogoURL = New Xceed.Grid.DataBoundColumn()
        Me.colSponsorWebsite = New Xceed.Grid.DataBoundColumn()
        Me.colSponsorName = New Xceed.Grid.DataBoundColumn()
        Me.colMapLink = New Xceed.Grid.DataBoundColumn()
        Me.colWeatherLink = New Xceed.Grid.DataBoundColumn()
        Me.colApproved = New Xceed.Grid.DataBoundColumn()
        Me.colRejected = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1EventID = New Xceed.Grid.DataCell()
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
        Me.celldataRowTemplate1SpecialRegistrationURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SponsorMessage = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SponsorLogoURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SponsorWebsite = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SponsorName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MapLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WeatherLink = New Xceed.Grid.DataCell()
        Me.DsEventsHT1 = New dsEventsHT()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1EventID = New Xceed.Grid.ColumnManagerCell()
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
        Me.cellColumnManagerRow1SpecialRegistrationURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SponsorMessage = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SponsorLogoURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SponsorWebsite = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SponsorName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MapLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WeatherLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Approved = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Rejected = New Xceed.Grid.ColumnManagerCell()
        Me.daEventsHT = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.chkApproved = New System.Windows.Forms.CheckBox()
        Me.chkRejected = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.dgEventsHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEventsHT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgEventsHT
        '
        Me.dgEventsHT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEventsHT.Columns.Add(Me.colEventID)
        Me.dgEventsHT.Columns.Add(Me.colEventTime)
        Me.dgEventsHT.Columns.Add(Me.colEndTime)
        Me.dgEventsHT.Columns.Add(Me.colEventDate)
        Me.dgEventsHT.Columns.Add(Me.colEventEndDate)
        Me.dgEventsHT.Columns.Add(Me.colEventType)
        Me.dgEventsHT.Columns.Add(Me.colDescr)
        Me.dgEventsHT.Columns.Add(Me.colDateCreated)
        Me.dgEventsHT.Columns.Add(Me.colDateChanged)
        Me.dgEventsHT.Columns.Add(Me.colLocation)
        Me.dgEventsHT.Columns.Add(Me.colPhone)
        Me.dgEventsHT.Columns.Add(Me.colEmail)
        Me.dgEventsHT.Columns.Add(Me.colRelatedWebsite)
        Me.dgEventsHT.Columns.Add(Me.colEventName)
        Me.dgEventsHT.Columns.Add(Me.colMaxAttendees)
        Me.dgEventsHT.Columns.Add(Me.colAddress1)
        Me.dgEventsHT.Columns.Add(Me.colAddress2)
        Me.dgEventsHT.Columns.Add(Me.colCity)
        Me.dgEventsHT.Columns.Add(Me.colState)
        Me.dgEventsHT.Columns.Add(Me.colZip)
        Me.dgEventsHT.Columns.Add(Me.colZipExt)
        Me.dgEventsHT.Columns.Add(Me.colSpecialRegistrationURL)
        Me.dgEventsHT.Columns.Add(Me.colSponsorMessage)
        Me.dgEventsHT.Columns.Add(Me.colSponsorLogoURL)
        Me.dgEventsHT.Columns.Add(Me.colSponsorWebsite)
        Me.dgEventsHT.Columns.Add(Me.colSponsorName)
        Me.dgEventsHT.Columns.Add(Me.colMapLink)
        Me.dgEventsHT.Columns.Add(Me.colWeatherLink)
        Me.dgEventsHT.Columns.Add(Me.colApproved)
        Me.dgEventsHT.Columns.Add(Me.colRejected)
        Me.dgEventsHT.ContextMenu = Me.ContextMenu1
        Me.dgEventsHT.DataMember = "EventListHT"
        Me.dgEventsHT.DataRowTemplate = Me.dataRowTemplate1
        Me.dgEventsHT.DataSource = Me.DsEventsHT1
        Me.dgEventsHT.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgEventsHT.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgEventsHT.Location = New System.Drawing.Point(8, 96)
        Me.dgEventsHT.Name = "dgEventsHT"
        Me.dgEventsHT.ReadOnly = False
        Me.dgEventsHT.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgEventsHT.Size = New System.Drawing.Size(752, 448)
        Me.dgEventsHT.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.colDescr})
        Me.dgEventsHT.TabIndex = 0
        '
        'colEventID
        '
        Me.colEventID.ReadOnly = True
        Me.colEventID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventID.Title = "EventID"
        Me.colEventID.Visible = False
        Me.colEventID.VisibleIndex = 4
        Me.colEventID.Initialize("EventID")
        '
        'colEventTime
        '
        Me.colEventTime.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventTime.Title = "Start Time"
        Me.colEventTime.VisibleIndex = 5
        Me.colEventTime.Initialize("EventTime")
        '
        'colEndTime
        '
        Me.colEndTime.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEndTime.Title = "End Time"
        Me.colEndTime.VisibleIndex = 6
        Me.colEndTime.Initialize("EndTime")
        '
        'colEventDate
        '
        Me.colEventDate.FormatSpecifier = "d"
        Me.colEventDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventDate.Title = "Start Date"
        Me.colEventDate.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        Me.colEventDate.VisibleIndex = 1
        Me.colEventDate.Initialize("EventDate")
        '
        'colEventEndDate
        '
        Me.colEventEndDate.FormatSpecifier = "d"
        Me.colEventEndDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventEndDate.Title = "End Date"
        Me.colEventEndDate.VisibleIndex = 2
        Me.colEventEndDate.Initialize("EventEndDate")
        '
        'colEventType
        '
        Me.colEventType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventType.Title = "Event Type"
        Me.colEventType.VisibleIndex = 7
        Me.colEventType.Width = 221
        Me.colEventType.Initialize("EventType")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 3
        Me.colDescr.Width = 500
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 8
        Me.colDateCreated.Width = 120
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 9
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colLocation
        '
        Me.colLocation.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLocation.Title = "Location"
        Me.colLocation.VisibleIndex = 10
        Me.colLocation.Width = 351
        Me.colLocation.Initialize("Location")
        '
        'colPhone
        '
        Me.colPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhone.Title = "Phone"
        Me.colPhone.VisibleIndex = 11
        Me.colPhone.Width = 140
        Me.colPhone.Initialize("Phone")
        '
        'colEmail
        '
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 12
        Me.colEmail.Width = 250
        Me.colEmail.Initialize("Email")
        '
        'colRelatedWebsite
        '
        Me.colRelatedWebsite.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRelatedWebsite.Title = "Related Website"
        Me.colRelatedWebsite.VisibleIndex = 20
        Me.colRelatedWebsite.Width = 223
        Me.colRelatedWebsite.Initialize("RelatedWebsite")
        '
        'colEventName
        '
        Me.colEventName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventName.Title = "Event Name"
        Me.colEventName.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        Me.colEventName.VisibleIndex = 0
        Me.colEventName.Width = 223
        Me.colEventName.Initialize("EventName")
        '
        'colMaxAttendees
        '
        Me.colMaxAttendees.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMaxAttendees.Title = "MaxAttendees"
        Me.colMaxAttendees.Visible = False
        Me.colMaxAttendees.VisibleIndex = 13
        Me.colMaxAttendees.Initialize("MaxAttendees")
        '
        'colAddress1
        '
        Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress1.Title = "Address 1"
        Me.colAddress1.VisibleIndex = 14
        Me.colAddress1.Width = 230
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress2.Title = "Address 2"
        Me.colAddress2.VisibleIndex = 15
        Me.colAddress2.Width = 241
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 16
        Me.colCity.Width = 165
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 17
        Me.colState.Width = 147
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 18
        Me.colZip.Width = 146
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 19
        Me.colZipExt.Width = 136
        Me.colZipExt.Initialize("ZipExt")
        '
        'colSpecialRegistrationURL
        '
        Me.colSpecialRegistrationURL.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSpecialRegistrationURL.Title = "Special Registration URL"
        Me.colSpecialRegistrationURL.VisibleIndex = 21
        Me.colSpecialRegistrationURL.Width = 251
        Me.colSpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'colSponsorMessage
        '
        Me.colSponsorMessage.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSponsorMessage.Title = "Sponsor Message"
        Me.colSponsorMessage.VisibleIndex = 23
        Me.colSponsorMessage.Width = 277
        Me.colSponsorMessage.Initialize("SponsorMessage")
        '
        'colSponsorLogoURL
        '
        Me.colSponsorLogoURL.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSponsorLogoURL.Title = "Sponsor Logo URL"
        Me.colSponsorLogoURL.VisibleIndex = 24
        Me.colSponsorLogoURL.Width = 247
        Me.colSponsorLogoURL.Initialize("SponsorLogoURL")
        '
        'colSponsorWebsite
        '
        Me.colSponsorWebsite.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSponsorWebsite.Title = "Sponsor Website"
        Me.colSponsorWebsite.VisibleIndex = 25
        Me.colSponsorWebsite.Width = 217
        Me.colSponsorWebsite.Initialize("SponsorWebsite")
        '
        'colSponsorName
        '
        Me.colSponsorName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSponsorName.Title = "Sponsor Name"
        Me.colSponsorName.VisibleIndex = 22
        Me.colSponsorName.Width = 281
        Me.colSponsorName.Initialize("SponsorName")
        '
        'colMapLink
        '
        Me.colMapLink.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMapLink.Title = "Map Link Override"
        Me.colMapLink.VisibleIndex = 26
        Me.colMapLink.Width = 281
        Me.colMapLink.Initialize("MapLink")
        '
        'colWeatherLink
        '
        Me.colWeatherLink.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWeatherLink.Title = "Weather Link Override"
        Me.colWeatherLink.VisibleIndex = 27
        Me.colWeatherLink.Width = 252
        Me.colWeatherLink.Initialize("WeatherLink")
        '
        'colApproved
        '
        Me.colApproved.ReadOnly = True
        Me.colApproved.SortDirection = Xceed.Grid.SortDirection.None
        Me.colApproved.Title = "Approved"
        Me.colApproved.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        Me.colApproved.VisibleIndex = 28
        Me.colApproved.Initialize("Approved")
        '
        'colRejected
        '
        Me.colRejected.ReadOnly = True
        Me.colRejected.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRejected.Title = "Rejected"
        Me.colRejected.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        Me.colRejected.VisibleIndex = 29
        Me.colRejected.Initialize("Rejected")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem3, Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Save Event Changes"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "Accept Event Request"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Reject Event Request"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventID)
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SpecialRegistrationURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SponsorMessage)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SponsorLogoURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SponsorWebsite)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SponsorName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MapLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WeatherLink)
        Me.dataRowTemplate1.Height = 162
        '
        'celldataRowTemplate1EventID
        '
        Me.celldataRowTemplate1EventID.Initialize("EventID")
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
        'celldataRowTemplate1SpecialRegistrationURL
        '
        Me.celldataRowTemplate1SpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'celldataRowTemplate1SponsorMessage
        '
        Me.celldataRowTemplate1SponsorMessage.Initialize("SponsorMessage")
        '
        'celldataRowTemplate1SponsorLogoURL
        '
        Me.celldataRowTemplate1SponsorLogoURL.Initialize("SponsorLogoURL")
        '
        'celldataRowTemplate1SponsorWebsite
        '
        Me.celldataRowTemplate1SponsorWebsite.Initialize("SponsorWebsite")
        '
        'celldataRowTemplate1SponsorName
        '
        Me.celldataRowTemplate1SponsorName.Initialize("SponsorName")
        '
        'celldataRowTemplate1MapLink
        '
        Me.celldataRowTemplate1MapLink.Initialize("MapLink")
        '
        'celldataRowTemplate1WeatherLink
        '
        Me.celldataRowTemplate1WeatherLink.Initialize("WeatherLink")
        '
        'DsEventsHT1
        '
        Me.DsEventsHT1.DataSetName = "dsEventsHT"
        Me.DsEventsHT1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEventsHT1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventID)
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SpecialRegistrationURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SponsorMessage)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SponsorLogoURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SponsorWebsite)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SponsorName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MapLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WeatherLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Approved)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Rejected)
        '
        'cellColumnManagerRow1EventID
        '
        Me.cellColumnManagerRow1EventID.Initialize("EventID")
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
        'cellColumnManagerRow1SpecialRegistrationURL
        '
        Me.cellColumnManagerRow1SpecialRegistrationURL.Initialize("SpecialRegistrationURL")
        '
        'cellColumnManagerRow1SponsorMessage
        '
        Me.cellColumnManagerRow1SponsorMessage.Initialize("SponsorMessage")
        '
        'cellColumnManagerRow1SponsorLogoURL
        '
        Me.cellColumnManagerRow1SponsorLogoURL.Initialize("SponsorLogoURL")
        '
        'cellColumnManagerRow1SponsorWebsite
        '
        Me.cellColumnManagerRow1SponsorWebsite.Initialize("SponsorWebsite")
        '
        'cellColumnManagerRow1SponsorName
        '
        Me.cellColumnManagerRow1SponsorName.Initialize("SponsorName")
        '
        'cellColumnManagerRow1MapLink
        '
        Me.cellColumnManagerRow1MapLink.Initialize("MapLink")
        '
        'cellColumnManagerRow1WeatherLink
        '
        Me.cellColumnManagerRow1WeatherLink.Initialize("WeatherLink")
        '
        'cellColumnManagerRow1Approved
        '
        Me.cellColumnManagerRow1Approved.Initialize("Approved")
        '
        'cellColumnManagerRow1Rejected
        '
        Me.cellColumnManagerRow1Rejected.Initialize("Rejected")
        '
        'daEventsHT
        '
        Me.daEventsHT.DeleteCommand = Me.SqlDeleteCommand1
        Me.daEventsHT.InsertCommand = Me.SqlInsertCommand1
        Me.daEventsHT.SelectCommand = Me.SqlSelectCommand1
        Me.daEventsHT.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventListHT", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("EventTime", "EventTime"), New System.Data.Common.DataColumnMapping("EndTime", "EndTime"), New System.Data.Common.DataColumnMapping("EventDate", "EventDate"), New System.Data.Common.DataColumnMapping("EventEndDate", "EventEndDate"), New System.Data.Common.DataColumnMapping("EventType", "EventType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Location", "Location"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("RelatedWebsite", "RelatedWebsite"), New System.Data.Common.DataColumnMapping("EventName", "EventName"), New System.Data.Common.DataColumnMapping("MaxAttendees", "MaxAttendees"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("SpecialRegistrationURL", "SpecialRegistrationURL"), New System.Data.Common.DataColumnMapping("SponsorMessage", "SponsorMessage"), New System.Data.Common.DataColumnMapping("SponsorLogoURL", "SponsorLogoURL"), New System.Data.Common.DataColumnMapping("SponsorWebsite", "SponsorWebsite"), New System.Data.Common.DataColumnMapping("SponsorName", "SponsorName"), New System.Data.Common.DataColumnMapping("MapLink", "MapLink"), New System.Data.Common.DataColumnMapping("WeatherLink", "WeatherLink"), New System.Data.Common.DataColumnMapping("Approved", "Approved"), New System.Data.Common.DataColumnMapping("Rejected", "Rejected")})})
        Me.daEventsHT.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM EventListHT WHERE (EventID = @Original_EventID)"
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Approved", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventEndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaxAttendees", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxAttendees", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Rejected", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Rejected", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RelatedWebsite", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZipExt", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO EventListHT (EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, State, Zip, ZipExt, SpecialRegistrationURL, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName, MapLink, WeatherLink, Approved, Rejected) VALUES (@EventTime, @EndTime, @EventDate, @EventEndDate, @EventType, @Descr, @DateCreated, @DateChanged, @Location, @Phone, @Email, @RelatedWebsite, @EventName, @MaxAttendees, @Address1, @Address2, @City, @State, @Zip, @ZipExt, @SpecialRegistrationURL, @SponsorMessage, @SponsorLogoURL, @SponsorWebsite, @SponsorName, @MapLink, @WeatherLink, @Approved, @Rejected); SELECT EventID, EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, State, Zip, ZipExt, SpecialRegistrationURL, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName, MapLink, WeatherLink, Approved, Rejected FROM EventListHT WHERE (EventID = SCOPE_IDENTITY())"
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventTime", System.Data.SqlDbType.NVarChar, 50, "EventTime"), New System.Data.SqlClient.SqlParameter("@EndTime", System.Data.SqlDbType.NVarChar, 50, "EndTime"), New System.Data.SqlClient.SqlParameter("@EventDate", System.Data.SqlDbType.DateTime, 8, "EventDate"), New System.Data.SqlClient.SqlParameter("@EventEndDate", System.Data.SqlDbType.DateTime, 8, "EventEndDate"), New System.Data.SqlClient.SqlParameter("@EventType", System.Data.SqlDbType.NVarChar, 100, "EventType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Location", System.Data.SqlDbType.NVarChar, 1073741823, "Location"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email"), New System.Data.SqlClient.SqlParameter("@RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, "RelatedWebsite"), New System.Data.SqlClient.SqlParameter("@EventName", System.Data.SqlDbType.NVarChar, 254, "EventName"), New System.Data.SqlClient.SqlParameter("@MaxAttendees", System.Data.SqlDbType.Int, 4, "MaxAttendees"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 50, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@SpecialRegistrationURL", System.Data.SqlDbType.NVarChar, 1073741823, "SpecialRegistrationURL"), New System.Data.SqlClient.SqlParameter("@SponsorMessage", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorMessage"), New System.Data.SqlClient.SqlParameter("@SponsorLogoURL", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorLogoURL"), New System.Data.SqlClient.SqlParameter("@SponsorWebsite", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorWebsite"), New System.Data.SqlClient.SqlParameter("@SponsorName", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorName"), New System.Data.SqlClient.SqlParameter("@MapLink", System.Data.SqlDbType.NVarChar, 1073741823, "MapLink"), New System.Data.SqlClient.SqlParameter("@WeatherLink", System.Data.SqlDbType.NVarChar, 1073741823, "WeatherLink"), New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 1, "Approved"), New System.Data.SqlClient.SqlParameter("@Rejected", System.Data.SqlDbType.Bit, 1, "Rejected")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT EventID, EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, State, Zip, ZipExt, SpecialRegistrationURL, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName, MapLink, WeatherLink, Approved, Rejected FROM EventListHT"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE EventListHT SET EventTime = @EventTime, EndTime = @EndTime, EventDate = @EventDate, EventEndDate = @EventEndDate, EventType = @EventType, Descr = @Descr, DateCreated = @DateCreated, DateChanged = @DateChanged, Location = @Location, Phone = @Phone, Email = @Email, RelatedWebsite = @RelatedWebsite, EventName = @EventName, MaxAttendees = @MaxAttendees, Address1 = @Address1, Address2 = @Address2, City = @City, State = @State, Zip = @Zip, ZipExt = @ZipExt, SpecialRegistrationURL = @SpecialRegistrationURL, SponsorMessage = @SponsorMessage, SponsorLogoURL = @SponsorLogoURL, SponsorWebsite = @SponsorWebsite, SponsorName = @SponsorName, MapLink = @MapLink, WeatherLink = @WeatherLink, Approved = @Approved, Rejected = @Rejected WHERE (EventID = @Original_EventID); SELECT EventID, EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, State, Zip, ZipExt, SpecialRegistrationURL, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName, MapLink, WeatherLink, Approved, Rejected FROM EventListHT WHERE (EventID = @EventID)"
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EventTime", System.Data.SqlDbType.NVarChar, 50, "EventTime"), New System.Data.SqlClient.SqlParameter("@EndTime", System.Data.SqlDbType.NVarChar, 50, "EndTime"), New System.Data.SqlClient.SqlParameter("@EventDate", System.Data.SqlDbType.DateTime, 8, "EventDate"), New System.Data.SqlClient.SqlParameter("@EventEndDate", System.Data.SqlDbType.DateTime, 8, "EventEndDate"), New System.Data.SqlClient.SqlParameter("@EventType", System.Data.SqlDbType.NVarChar, 100, "EventType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Location", System.Data.SqlDbType.NVarChar, 1073741823, "Location"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email"), New System.Data.SqlClient.SqlParameter("@RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, "RelatedWebsite"), New System.Data.SqlClient.SqlParameter("@EventName", System.Data.SqlDbType.NVarChar, 254, "EventName"), New System.Data.SqlClient.SqlParameter("@MaxAttendees", System.Data.SqlDbType.Int, 4, "MaxAttendees"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 50, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@SpecialRegistrationURL", System.Data.SqlDbType.NVarChar, 1073741823, "SpecialRegistrationURL"), New System.Data.SqlClient.SqlParameter("@SponsorMessage", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorMessage"), New System.Data.SqlClient.SqlParameter("@SponsorLogoURL", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorLogoURL"), New System.Data.SqlClient.SqlParameter("@SponsorWebsite", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorWebsite"), New System.Data.SqlClient.SqlParameter("@SponsorName", System.Data.SqlDbType.NVarChar, 1073741823, "SponsorName"), New System.Data.SqlClient.SqlParameter("@MapLink", System.Data.SqlDbType.NVarChar, 1073741823, "MapLink"), New System.Data.SqlClient.SqlParameter("@WeatherLink", System.Data.SqlDbType.NVarChar, 1073741823, "WeatherLink"), New System.Data.SqlClient.SqlParameter("@Approved", System.Data.SqlDbType.Bit, 1, "Approved"), New System.Data.SqlClient.SqlParameter("@Rejected", System.Data.SqlDbType.Bit, 1, "Rejected"), New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Approved", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Approved", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventEndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaxAttendees", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxAttendees", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Rejected", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Rejected", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_RelatedWebsite", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RelatedWebsite", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@EventID", System.Data.SqlDbType.Int, 4, "EventID")})
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(528, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Event Requests To Be Approved"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 72)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(112, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(200, 72)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(112, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(264, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Select Requests Where the Start Date is:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(128, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Through"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(696, 72)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 6
        Me.cmdRefresh.Text = "Refresh"
        '
        'chkApproved
        '
        Me.chkApproved.AutoSize = True
        Me.chkApproved.Location = New System.Drawing.Point(333, 75)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(86, 18)
        Me.chkApproved.TabIndex = 7
        Me.chkApproved.Text = "Approved"
        Me.chkApproved.UseVisualStyleBackColor = True
        '
        'chkRejected
        '
        Me.chkRejected.AutoSize = True
        Me.chkRejected.Location = New System.Drawing.Point(434, 75)
        Me.chkRejected.Name = "chkRejected"
        Me.chkRejected.Size = New System.Drawing.Size(81, 18)
        Me.chkRejected.TabIndex = 8
        Me.chkRejected.Text = "Rejected"
        Me.chkRejected.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(330, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(219, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Include requests that have been:"
        '
        'frmEventsHT
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkRejected)
        Me.Controls.Add(Me.chkApproved)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgEventsHT)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEventsHT"
        Me.Text = "Event Requests"
        CType(Me.dgEventsHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEventsHT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
