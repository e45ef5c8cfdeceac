Partial Class frmMailer
    Inherits WC_WindowsForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents cmdGetToProfileIds As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtManualEmailName As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddManualEmail As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtManualEmail As System.Windows.Forms.TextBox
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents Column2 As Xceed.Grid.Column
    Friend WithEvents Column3 As Xceed.Grid.Column
    Friend WithEvents Column4 As Xceed.Grid.Column
    Friend WithEvents Column5 As Xceed.Grid.Column
    Friend WithEvents Column6 As Xceed.Grid.Column
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column4 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column5 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column6 As Xceed.Grid.DataCell
    Friend WithEvents dataRowStyle1 As Xceed.Grid.VisualGridElementStyle
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column6 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ddPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents llblHTMLEditor As System.Windows.Forms.LinkLabel
    Friend WithEvents rdoHTML As System.Windows.Forms.RadioButton
    Friend WithEvents rdoText As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdRemoveAttachement As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdAddAttachement As System.Windows.Forms.Button
    Friend WithEvents lstvAttachements As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents grpMailCommands As System.Windows.Forms.GroupBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkCreateContact As System.Windows.Forms.CheckBox
    Friend WithEvents ddContactType As System.Windows.Forms.ComboBox
    Friend WithEvents dsGenericDataSet As System.Data.DataSet
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daGenericDataAdapter As System.Data.SqlClient.SqlDataAdapter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMailer))
        Me.cmdGetToProfileIds = New System.Windows.Forms.Button()
        Me.lstTOProfileIDs = New System.Windows.Forms.ListBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtFromName = New System.Windows.Forms.TextBox()
        Me.grpSendToPreDetermined = New System.Windows.Forms.GroupBox()
        Me.cmdAppendList = New System.Windows.Forms.Button()
        Me.cmdLoadDataView = New System.Windows.Forms.Button()
        Me.grpBatch = New System.Windows.Forms.GroupBox()
        Me.txtBatch = New System.Windows.Forms.TextBox()
        Me.txtSelectSQL = New System.Windows.Forms.TextBox()
        Me.chkIgnoreDoNotEmail = New System.Windows.Forms.CheckBox()
        Me.ddDefinedProfileSelect = New System.Windows.Forms.ComboBox()
        Me.dsDataViews = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.grpSendToQuery = New System.Windows.Forms.GroupBox()
        Me.txtManualEmailName = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmdAddManualEmail = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.txtManualEmail = New System.Windows.Forms.TextBox()
        Me.dgTo = New Xceed.Grid.GridControl()
        Me.Column1 = New Xceed.Grid.Column()
        Me.Column2 = New Xceed.Grid.Column()
        Me.Column3 = New Xceed.Grid.Column()
        Me.Column4 = New Xceed.Grid.Column()
        Me.Column5 = New Xceed.Grid.Column()
        Me.Column6 = New Xceed.Grid.Column()
        Me.Column7 = New Xceed.Grid.Column()
        Me.Column8 = New Xceed.Grid.Column()
        Me.Column9 = New Xceed.Grid.Column()
        Me.Column10 = New Xceed.Grid.Column()
        Me.Column11 = New Xceed.Grid.Column()
        Me.Column12 = New Xceed.Grid.Column()
        Me.Column13 = New Xceed.Grid.Column()
        Me.Column14 = New Xceed.Grid.Column()
        Me.Column15 = New Xceed.Grid.Column()
        Me.Column16 = New Xceed.Grid.Column()
        Me.Column17 = New Xceed.Grid.Column()
        Me.Column18 = New Xceed.Grid.Column()
        Me.Column19 = New Xceed.Grid.Column()
        Me.Column20 = New Xceed.Grid.Column()
        Me.Column21 = New Xceed.Grid.Column()
        Me.Column22 = New Xceed.Grid.Column()
        Me.Column23 = New Xceed.Grid.Column()
        Me.Column24 = New Xceed.Grid.Column()
        Me.Column25 = New Xceed.Grid.Column()
        Me.Column26 = New Xceed.Grid.Column()
        Me.Column27 = New Xceed.Grid.Column()
        Me.Column28 = New Xceed.Grid.Column()
        Me.Column29 = New Xceed.Grid.Column()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column7 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column8 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column9 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column10 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column20 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column21 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column22 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column23 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column24 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column25 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column26 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column27 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column28 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column29 = New Xceed.Grid.DataCell()
        Me.dataRowStyle1 = New Xceed.Grid.VisualGridElementStyle()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column7 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column8 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column9 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column10 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column20 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column21 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column22 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column23 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column24 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column25 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column26 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column27 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column28 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column29 = New Xceed.Grid.ColumnManagerCell()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.chkReplaceGenalAndMainContactInfo = New System.Windows.Forms.CheckBox()
        Me.chkEliminateDupEmails = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.cmdGetMessageHTMLFromURL = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtMessageHTMLURL = New System.Windows.Forms.TextBox()
        Me.ddPriority = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.llblHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.rdoHTML = New System.Windows.Forms.RadioButton()
        Me.rdoText = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdRemoveAttachement = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdAddAttachement = New System.Windows.Forms.Button()
        Me.lstvAttachements = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkKeepCommunicatorOpen = New System.Windows.Forms.CheckBox()
        Me.cmdTestEmail = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkSendLocally = New System.Windows.Forms.CheckBox()
        Me.txtSendConfirmationEmail = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtALTMembershipLevel = New System.Windows.Forms.TextBox()
        Me.txtALTDuesAmount = New System.Windows.Forms.TextBox()
        Me.txtALTDuesAnchorMonth = New System.Windows.Forms.TextBox()
        Me.txtALTCustField = New System.Windows.Forms.TextBox()
        Me.txtALTExternalID = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtALTCity = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtALTAddress1 = New System.Windows.Forms.TextBox()
        Me.txtALTZip = New System.Windows.Forms.TextBox()
        Me.txtALTFName = New System.Windows.Forms.TextBox()
        Me.txtALTState = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtALTReportName = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtALTLName = New System.Windows.Forms.TextBox()
        Me.txtALTAddress2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtALTHomePhone = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtALTFax = New System.Windows.Forms.TextBox()
        Me.txtALTWorkPhone = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtALTOpenInvoicesLink = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtALTPortalLoginLink = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtALTWebsite = New System.Windows.Forms.TextBox()
        Me.txtALTEmail = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtALTOwner = New System.Windows.Forms.TextBox()
        Me.txtALTManagementCo = New System.Windows.Forms.TextBox()
        Me.txtALTProfileType = New System.Windows.Forms.TextBox()
        Me.txtALTNoOfUnits = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.grpStandardMail = New System.Windows.Forms.GroupBox()
        Me.cmdStandardMailReport = New System.Windows.Forms.Button()
        Me.txtStandardMailReport = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox()
        Me.cmdApplySMTPChanges = New System.Windows.Forms.Button()
        Me.chkSMTPUseLocalNetworkCredentials = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmdLookUpDirectoryPickUpLocation = New System.Windows.Forms.Button()
        Me.txtSMTPIckupLocation = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ddSMTPDeliveryMethod = New System.Windows.Forms.ComboBox()
        Me.dsSMTPDeliveryMethod = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.txtSMTPPOrt = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtSMTPDomain = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSMTPUsername = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblSendingStatus = New System.Windows.Forms.Label()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpMailCommands = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dteDateToSend = New System.Windows.Forms.DateTimePicker()
        Me.chkDelayedSend = New System.Windows.Forms.CheckBox()
        Me.tpExactTarget = New System.Windows.Forms.TabPage()
        Me.lnkExactTargetInfo = New System.Windows.Forms.LinkLabel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtETLinks = New System.Windows.Forms.TextBox()
        Me.lblETStatus = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ddETListType = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmdUploadToExactTarget = New System.Windows.Forms.Button()
        Me.txtETListName = New System.Windows.Forms.TextBox()
        Me.lnkET = New System.Windows.Forms.LinkLabel()
        Me.tpConstantContact = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCCLinks = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.rdoCCExistingList = New System.Windows.Forms.RadioButton()
        Me.rdoCCNewList = New System.Windows.Forms.RadioButton()
        Me.ddCCList = New System.Windows.Forms.ComboBox()
        Me.lblCCListName = New System.Windows.Forms.Label()
        Me.cmdUploadToConstantContact = New System.Windows.Forms.Button()
        Me.txtCCListName = New System.Windows.Forms.TextBox()
        Me.lnkOpenConstantContact = New System.Windows.Forms.LinkLabel()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuFName = New System.Windows.Forms.MenuItem()
        Me.mnuLName = New System.Windows.Forms.MenuItem()
        Me.mnuAddress1 = New System.Windows.Forms.MenuItem()
        Me.mnuAddress2 = New System.Windows.Forms.MenuItem()
        Me.mnuCity = New System.Windows.Forms.MenuItem()
        Me.mnuState = New System.Windows.Forms.MenuItem()
        Me.mnuZip = New System.Windows.Forms.MenuItem()
        Me.mnuEmail = New System.Windows.Forms.MenuItem()
        Me.mnuHomePhone = New System.Windows.Forms.MenuItem()
        Me.mnuWorkPhone = New System.Windows.Forms.MenuItem()
        Me.mnuFax = New System.Windows.Forms.MenuItem()
        Me.mnuWebsite = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.mnuOpenInvoicesLink = New System.Windows.Forms.MenuItem()
        Me.mnuPortalLoginLink = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkCreateContact = New System.Windows.Forms.CheckBox()
        Me.ddContactType = New System.Windows.Forms.ComboBox()
        Me.dsGenericDataSet = New System.Data.DataSet()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daGenericDataAdapter = New System.Data.SqlClient.SqlDataAdapter()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpSendToPreDetermined.SuspendLayout()
        Me.grpBatch.SuspendLayout()
        CType(Me.dsDataViews, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSendToQuery.SuspendLayout()
        CType(Me.dgTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpStandardMail.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.dsSMTPDeliveryMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMailCommands.SuspendLayout()
        Me.tpExactTarget.SuspendLayout()
        Me.tpConstantContact.SuspendLayout()
        CType(Me.dsGenericDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGetToProfileIds
        '
        Me.cmdGetToProfileIds.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetToProfileIds.Location = New System.Drawing.Point(6, 48)
        Me.cmdGetToProfileIds.Name = "cmdGetToProfileIds"
        Me.cmdGetToProfileIds.Size = New System.Drawing.Size(48, 23)
        Me.cmdGetToProfileIds.TabIndex = 3
        Me.cmdGetToProfileIds.Text = "TO:"
        '
        'lstTOProfileIDs
        '
        Me.lstTOProfileIDs.FormattingEnabled = True
        Me.lstTOProfileIDs.ItemHeight = 14
        Me.lstTOProfileIDs.Location = New System.Drawing.Point(640, 8)
        Me.lstTOProfileIDs.Name = "lstTOProfileIDs"
        Me.lstTOProfileIDs.Size = New System.Drawing.Size(112, 18)
        Me.lstTOProfileIDs.TabIndex = 1
        Me.lstTOProfileIDs.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.tpExactTarget)
        Me.TabControl1.Controls.Add(Me.tpConstantContact)
        Me.TabControl1.Location = New System.Drawing.Point(0, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 540)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.txtFromName)
        Me.TabPage1.Controls.Add(Me.grpSendToPreDetermined)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtFrom)
        Me.TabPage1.Controls.Add(Me.grpSendToQuery)
        Me.TabPage1.Controls.Add(Me.chkReplaceGenalAndMainContactInfo)
        Me.TabPage1.Controls.Add(Me.chkEliminateDupEmails)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(768, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Profiles"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(68, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 16)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Name:"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(398, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 16)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "E-Mail:"
        '
        'txtFromName
        '
        Me.txtFromName.Location = New System.Drawing.Point(71, 29)
        Me.txtFromName.Name = "txtFromName"
        Me.txtFromName.Size = New System.Drawing.Size(323, 22)
        Me.txtFromName.TabIndex = 0
        '
        'grpSendToPreDetermined
        '
        Me.grpSendToPreDetermined.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grpSendToPreDetermined.Controls.Add(Me.cmdAppendList)
        Me.grpSendToPreDetermined.Controls.Add(Me.cmdLoadDataView)
        Me.grpSendToPreDetermined.Controls.Add(Me.grpBatch)
        Me.grpSendToPreDetermined.Controls.Add(Me.txtSelectSQL)
        Me.grpSendToPreDetermined.Controls.Add(Me.chkIgnoreDoNotEmail)
        Me.grpSendToPreDetermined.Controls.Add(Me.ddDefinedProfileSelect)
        Me.grpSendToPreDetermined.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSendToPreDetermined.Location = New System.Drawing.Point(6, 381)
        Me.grpSendToPreDetermined.Name = "grpSendToPreDetermined"
        Me.grpSendToPreDetermined.Size = New System.Drawing.Size(752, 104)
        Me.grpSendToPreDetermined.TabIndex = 3
        Me.grpSendToPreDetermined.TabStop = False
        Me.grpSendToPreDetermined.Text = "SEND TO  (Pre-Determined Data View - Email Only)"
        '
        'cmdAppendList
        '
        Me.cmdAppendList.Location = New System.Drawing.Point(142, 64)
        Me.cmdAppendList.Name = "cmdAppendList"
        Me.cmdAppendList.Size = New System.Drawing.Size(128, 23)
        Me.cmdAppendList.TabIndex = 5
        Me.cmdAppendList.Text = "Append List"
        Me.cmdAppendList.UseVisualStyleBackColor = True
        '
        'cmdLoadDataView
        '
        Me.cmdLoadDataView.Location = New System.Drawing.Point(8, 64)
        Me.cmdLoadDataView.Name = "cmdLoadDataView"
        Me.cmdLoadDataView.Size = New System.Drawing.Size(128, 23)
        Me.cmdLoadDataView.TabIndex = 4
        Me.cmdLoadDataView.Text = "Load List"
        Me.cmdLoadDataView.UseVisualStyleBackColor = True
        '
        'grpBatch
        '
        Me.grpBatch.Controls.Add(Me.txtBatch)
        Me.grpBatch.Location = New System.Drawing.Point(279, 48)
        Me.grpBatch.Name = "grpBatch"
        Me.grpBatch.Size = New System.Drawing.Size(216, 48)
        Me.grpBatch.TabIndex = 1
        Me.grpBatch.TabStop = False
        Me.grpBatch.Text = "Creation Batch Number"
        Me.grpBatch.Visible = False
        '
        'txtBatch
        '
        Me.txtBatch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatch.Location = New System.Drawing.Point(8, 16)
        Me.txtBatch.Name = "txtBatch"
        Me.txtBatch.Size = New System.Drawing.Size(192, 22)
        Me.txtBatch.TabIndex = 0
        '
        'txtSelectSQL
        '
        Me.txtSelectSQL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectSQL.Location = New System.Drawing.Point(496, 48)
        Me.txtSelectSQL.Name = "txtSelectSQL"
        Me.txtSelectSQL.Size = New System.Drawing.Size(40, 22)
        Me.txtSelectSQL.TabIndex = 2
        Me.txtSelectSQL.Visible = False
        '
        'chkIgnoreDoNotEmail
        '
        Me.chkIgnoreDoNotEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnoreDoNotEmail.Location = New System.Drawing.Point(560, 48)
        Me.chkIgnoreDoNotEmail.Name = "chkIgnoreDoNotEmail"
        Me.chkIgnoreDoNotEmail.Size = New System.Drawing.Size(184, 24)
        Me.chkIgnoreDoNotEmail.TabIndex = 3
        Me.chkIgnoreDoNotEmail.Text = "Ignore Do Not Email Flag"
        '
        'ddDefinedProfileSelect
        '
        Me.ddDefinedProfileSelect.DataSource = Me.dsDataViews
        Me.ddDefinedProfileSelect.DisplayMember = "Table1.Descr"
        Me.ddDefinedProfileSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDefinedProfileSelect.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddDefinedProfileSelect.FormattingEnabled = True
        Me.ddDefinedProfileSelect.Location = New System.Drawing.Point(8, 24)
        Me.ddDefinedProfileSelect.Name = "ddDefinedProfileSelect"
        Me.ddDefinedProfileSelect.Size = New System.Drawing.Size(720, 22)
        Me.ddDefinedProfileSelect.TabIndex = 0
        Me.ddDefinedProfileSelect.ValueMember = "Table1.SQL"
        '
        'dsDataViews
        '
        Me.dsDataViews.DataSetName = "DataViews"
        Me.dsDataViews.EnforceConstraints = False
        Me.dsDataViews.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsDataViews.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Descr"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "SQL"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 24)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "FROM:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFrom
        '
        Me.txtFrom.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtFrom.Location = New System.Drawing.Point(400, 29)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(336, 22)
        Me.txtFrom.TabIndex = 1
        '
        'grpSendToQuery
        '
        Me.grpSendToQuery.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grpSendToQuery.Controls.Add(Me.txtManualEmailName)
        Me.grpSendToQuery.Controls.Add(Me.Label27)
        Me.grpSendToQuery.Controls.Add(Me.TextBox1)
        Me.grpSendToQuery.Controls.Add(Me.cmdAddManualEmail)
        Me.grpSendToQuery.Controls.Add(Me.Label9)
        Me.grpSendToQuery.Controls.Add(Me.cmdExcelExport)
        Me.grpSendToQuery.Controls.Add(Me.txtManualEmail)
        Me.grpSendToQuery.Controls.Add(Me.dgTo)
        Me.grpSendToQuery.Controls.Add(Me.cmdGetToProfileIds)
        Me.grpSendToQuery.Controls.Add(Me.Label3)
        Me.grpSendToQuery.Controls.Add(Me.Label28)
        Me.grpSendToQuery.Controls.Add(Me.TextBox2)
        Me.grpSendToQuery.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSendToQuery.Location = New System.Drawing.Point(8, 84)
        Me.grpSendToQuery.Name = "grpSendToQuery"
        Me.grpSendToQuery.Size = New System.Drawing.Size(752, 291)
        Me.grpSendToQuery.TabIndex = 2
        Me.grpSendToQuery.TabStop = False
        Me.grpSendToQuery.Text = "SEND TO  (Query)"
        '
        'txtManualEmailName
        '
        Me.txtManualEmailName.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtManualEmailName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManualEmailName.Location = New System.Drawing.Point(60, 259)
        Me.txtManualEmailName.Name = "txtManualEmailName"
        Me.txtManualEmailName.Size = New System.Drawing.Size(268, 22)
        Me.txtManualEmailName.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(91, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(290, 23)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "(indicates profile is flagged NOT to receive emails)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.TextBox1.Location = New System.Drawing.Point(61, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(24, 19)
        Me.TextBox1.TabIndex = 31
        '
        'cmdAddManualEmail
        '
        Me.cmdAddManualEmail.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdAddManualEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddManualEmail.Location = New System.Drawing.Point(592, 259)
        Me.cmdAddManualEmail.Name = "cmdAddManualEmail"
        Me.cmdAddManualEmail.Size = New System.Drawing.Size(136, 23)
        Me.cmdAddManualEmail.TabIndex = 7
        Me.cmdAddManualEmail.Text = "Add Manual Email"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(57, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Name:"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(704, 24)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 2
        '
        'txtManualEmail
        '
        Me.txtManualEmail.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtManualEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManualEmail.Location = New System.Drawing.Point(336, 259)
        Me.txtManualEmail.Name = "txtManualEmail"
        Me.txtManualEmail.Size = New System.Drawing.Size(256, 22)
        Me.txtManualEmail.TabIndex = 6
        '
        'dgTo
        '
        Me.dgTo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgTo.Columns.Add(Me.Column1)
        Me.dgTo.Columns.Add(Me.Column2)
        Me.dgTo.Columns.Add(Me.Column3)
        Me.dgTo.Columns.Add(Me.Column4)
        Me.dgTo.Columns.Add(Me.Column5)
        Me.dgTo.Columns.Add(Me.Column6)
        Me.dgTo.Columns.Add(Me.Column7)
        Me.dgTo.Columns.Add(Me.Column8)
        Me.dgTo.Columns.Add(Me.Column9)
        Me.dgTo.Columns.Add(Me.Column10)
        Me.dgTo.Columns.Add(Me.Column11)
        Me.dgTo.Columns.Add(Me.Column12)
        Me.dgTo.Columns.Add(Me.Column13)
        Me.dgTo.Columns.Add(Me.Column14)
        Me.dgTo.Columns.Add(Me.Column15)
        Me.dgTo.Columns.Add(Me.Column16)
        Me.dgTo.Columns.Add(Me.Column17)
        Me.dgTo.Columns.Add(Me.Column18)
        Me.dgTo.Columns.Add(Me.Column19)
        Me.dgTo.Columns.Add(Me.Column20)
        Me.dgTo.Columns.Add(Me.Column21)
        Me.dgTo.Columns.Add(Me.Column22)
        Me.dgTo.Columns.Add(Me.Column23)
        Me.dgTo.Columns.Add(Me.Column24)
        Me.dgTo.Columns.Add(Me.Column25)
        Me.dgTo.Columns.Add(Me.Column26)
        Me.dgTo.Columns.Add(Me.Column27)
        Me.dgTo.Columns.Add(Me.Column28)
        Me.dgTo.Columns.Add(Me.Column29)
        Me.dgTo.ContextMenu = Me.ContextMenu1
        Me.dgTo.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTo.DataRowTemplateStyles.Add(Me.dataRowStyle1)
        Me.dgTo.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTo.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgTo.Location = New System.Drawing.Point(60, 48)
        Me.dgTo.Name = "dgTo"
        Me.dgTo.SingleClickEdit = False
        Me.dgTo.Size = New System.Drawing.Size(668, 192)
        Me.dgTo.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column1.Title = "Profile Name"
        Me.Column1.VisibleIndex = 0
        Me.Column1.Width = 210
        Me.Column1.Initialize("ProfileName", GetType(String))
        '
        'Column2
        '
        Me.Column2.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column2.Title = "Send Email"
        Me.Column2.VisibleIndex = 1
        Me.Column2.Width = 82
        Me.Column2.Initialize("SendEmail", GetType(Boolean))
        '
        'Column3
        '
        Me.Column3.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column3.Title = "Send Fax"
        Me.Column3.VisibleIndex = 2
        Me.Column3.Width = 69
        If WC_WindowsFormApplication.GetProductLicenseManager().HasSyvaTixCore = True Then Me.Column3.Visible = False
        Me.Column3.Initialize("SendFax", GetType(Boolean))
        '
        'Column4
        '
        Me.Column4.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column4.VisibleIndex = 4
        Me.Column4.Width = 200
        Me.Column4.Initialize("Email", GetType(String))
        '
        'Column5
        '
        Me.Column5.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column5.VisibleIndex = 5
        Me.Column5.Width = 200
        Me.Column5.Initialize("Fax", GetType(String))
        '
        'Column6
        '
        Me.Column6.ReadOnly = True
        Me.Column6.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column6.Title = "Profile ID"
        Me.Column6.VisibleIndex = 6
        Me.Column6.Initialize("ProfileID", GetType(Integer))
        '
        'Column7
        '
        Me.Column7.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column7.Title = "Send Standard Mail"
        Me.Column7.VisibleIndex = 3
        Me.Column7.Width = 135
        Me.Column7.Initialize("SendMail", GetType(Boolean))
        '
        'Column8
        '
        Me.Column8.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column8.Title = "Address 2"
        Me.Column8.Visible = False
        Me.Column8.VisibleIndex = 14
        Me.Column8.Initialize("Address2", GetType(String))
        '
        'Column9
        '
        Me.Column9.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column9.Title = "Address 1"
        Me.Column9.Visible = False
        Me.Column9.VisibleIndex = 13
        Me.Column9.Initialize("Address1", GetType(String))
        '
        'Column10
        '
        Me.Column10.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column10.Title = "Organization Name"
        Me.Column10.Visible = False
        Me.Column10.VisibleIndex = 12
        Me.Column10.Width = 151
        Me.Column10.Initialize("OrgName", GetType(String))
        '
        'Column11
        '
        Me.Column11.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column11.Visible = False
        Me.Column11.VisibleIndex = 11
        Me.Column11.Initialize("Suffix", GetType(String))
        '
        'Column12
        '
        Me.Column12.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column12.Title = "Last Name"
        Me.Column12.Visible = False
        Me.Column12.VisibleIndex = 10
        Me.Column12.Initialize("LName", GetType(String))
        '
        'Column13
        '
        Me.Column13.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column13.Visible = False
        Me.Column13.VisibleIndex = 9
        Me.Column13.Initialize("MI", GetType(String))
        '
        'Column14
        '
        Me.Column14.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column14.Title = "First Name"
        Me.Column14.Visible = False
        Me.Column14.VisibleIndex = 8
        Me.Column14.Initialize("FName", GetType(String))
        '
        'Column15
        '
        Me.Column15.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column15.Visible = False
        Me.Column15.VisibleIndex = 7
        Me.Column15.Initialize("Prefix", GetType(String))
        '
        'Column16
        '
        Me.Column16.Title = "Sal 6"
        Me.Column16.Visible = False
        Me.Column16.VisibleIndex = 28
        Me.Column16.Initialize("Sal6", GetType(String))
        '
        'Column17
        '
        Me.Column17.Title = "Sal 5"
        Me.Column17.Visible = False
        Me.Column17.VisibleIndex = 27
        Me.Column17.Initialize("Sal 5", GetType(String))
        '
        'Column18
        '
        Me.Column18.Title = "Sal 4"
        Me.Column18.Visible = False
        Me.Column18.VisibleIndex = 26
        Me.Column18.Initialize("Sal4", GetType(String))
        '
        'Column19
        '
        Me.Column19.Title = "Sal Mailing Label"
        Me.Column19.Visible = False
        Me.Column19.VisibleIndex = 25
        Me.Column19.Width = 140
        Me.Column19.Initialize("SalMailingLabel", GetType(String))
        '
        'Column20
        '
        Me.Column20.Title = "Sal Informal"
        Me.Column20.Visible = False
        Me.Column20.VisibleIndex = 24
        Me.Column20.Initialize("SalInformal", GetType(String))
        '
        'Column21
        '
        Me.Column21.Title = "Sal Formal"
        Me.Column21.Visible = False
        Me.Column21.VisibleIndex = 23
        Me.Column21.Initialize("SalFormal", GetType(String))
        '
        'Column22
        '
        Me.Column22.Title = "Preferred Method Of Contact"
        Me.Column22.Visible = False
        Me.Column22.VisibleIndex = 22
        Me.Column22.Width = 201
        Me.Column22.Initialize("PreferredMethodOfContact", GetType(String))
        '
        'Column23
        '
        Me.Column23.Title = "Title"
        Me.Column23.Visible = False
        Me.Column23.VisibleIndex = 21
        Me.Column23.Initialize("Title", GetType(String))
        '
        'Column24
        '
        Me.Column24.Title = "Work Phone"
        Me.Column24.Visible = False
        Me.Column24.VisibleIndex = 20
        Me.Column24.Initialize("WorkPhone", GetType(String))
        '
        'Column25
        '
        Me.Column25.Title = "Home Phone"
        Me.Column25.Visible = False
        Me.Column25.VisibleIndex = 19
        Me.Column25.Initialize("HomePhone", GetType(String))
        '
        'Column26
        '
        Me.Column26.Visible = False
        Me.Column26.VisibleIndex = 18
        Me.Column26.Initialize("Website", GetType(String))
        '
        'Column27
        '
        Me.Column27.Visible = False
        Me.Column27.VisibleIndex = 17
        Me.Column27.Initialize("Zip", GetType(String))
        '
        'Column28
        '
        Me.Column28.Visible = False
        Me.Column28.VisibleIndex = 16
        Me.Column28.Initialize("State", GetType(String))
        '
        'Column29
        '
        Me.Column29.Visible = False
        Me.Column29.VisibleIndex = 15
        Me.Column29.Initialize("City", GetType(String))
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem18, Me.MenuItem15, Me.MenuItem19, Me.MenuItem20, Me.MenuItem13, Me.MenuItem21, Me.MenuItem2, Me.MenuItem25, Me.MenuItem22, Me.MenuItem1, Me.MenuItem26, Me.MenuItem23, Me.MenuItem24})
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 0
        Me.MenuItem17.Text = "Select All"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "Deselect All"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "Remove Selected Profiles"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 3
        Me.MenuItem19.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 4
        Me.MenuItem20.Text = "Replace Selected Email and Fax With Main Profile's Email and Fax"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 5
        Me.MenuItem13.Text = "-"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 6
        Me.MenuItem21.Text = "Set All Send Email Flags"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "Clear All Send Email Flags"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 8
        Me.MenuItem25.Text = "-"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 9
        Me.MenuItem22.Text = "Set All Send Fax Flags"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 10
        Me.MenuItem1.Text = "Clear All Send Fax Flags"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 11
        Me.MenuItem26.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 12
        Me.MenuItem23.Text = "Set All Send Standard Mail Flags"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 13
        Me.MenuItem24.Text = "Clear All Send Standard Mail Flags"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column7)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column8)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column9)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column10)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column20)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column21)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column22)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column23)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column24)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column25)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column26)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column27)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column28)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column29)
        Me.celldataRowTemplate1Column1.Initialize("ProfileName")
        Me.celldataRowTemplate1Column2.Initialize("SendEmail")
        Me.celldataRowTemplate1Column3.Initialize("SendFax")
        Me.celldataRowTemplate1Column4.Initialize("Email")
        Me.celldataRowTemplate1Column5.Initialize("Fax")
        Me.celldataRowTemplate1Column6.Initialize("ProfileID")
        Me.celldataRowTemplate1Column7.Initialize("SendMail")
        Me.celldataRowTemplate1Column8.Initialize("Address2")
        Me.celldataRowTemplate1Column9.Initialize("Address1")
        Me.celldataRowTemplate1Column10.Initialize("OrgName")
        Me.celldataRowTemplate1Column11.Initialize("Suffix")
        Me.celldataRowTemplate1Column12.Initialize("LName")
        Me.celldataRowTemplate1Column13.Initialize("MI")
        Me.celldataRowTemplate1Column14.Initialize("FName")
        Me.celldataRowTemplate1Column15.Initialize("Prefix")
        Me.celldataRowTemplate1Column16.Initialize("Sal6")
        Me.celldataRowTemplate1Column17.Initialize("Sal 5")
        Me.celldataRowTemplate1Column18.Initialize("Sal4")
        Me.celldataRowTemplate1Column19.Initialize("SalMailingLabel")
        Me.celldataRowTemplate1Column20.Initialize("SalInformal")
        Me.celldataRowTemplate1Column21.Initialize("SalFormal")
        Me.celldataRowTemplate1Column22.Initialize("PreferredMethodOfContact")
        Me.celldataRowTemplate1Column23.Initialize("Title")
        Me.celldataRowTemplate1Column24.Initialize("WorkPhone")
        Me.celldataRowTemplate1Column25.Initialize("HomePhone")
        Me.celldataRowTemplate1Column26.Initialize("Website")
        Me.celldataRowTemplate1Column27.Initialize("Zip")
        Me.celldataRowTemplate1Column28.Initialize("State")
        Me.celldataRowTemplate1Column29.Initialize("City")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column7)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column8)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column9)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column10)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column20)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column21)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column22)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column23)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column24)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column25)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column26)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column27)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column28)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column29)
        Me.ColumnManagerRow1.Height = 20
        Me.cellColumnManagerRow1Column1.Initialize("ProfileName")
        Me.cellColumnManagerRow1Column2.Initialize("SendEmail")
        Me.cellColumnManagerRow1Column3.Initialize("SendFax")
        Me.cellColumnManagerRow1Column4.Initialize("Email")
        Me.cellColumnManagerRow1Column5.Initialize("Fax")
        Me.cellColumnManagerRow1Column6.Initialize("ProfileID")
        Me.cellColumnManagerRow1Column7.Initialize("SendMail")
        Me.cellColumnManagerRow1Column8.Initialize("Address2")
        Me.cellColumnManagerRow1Column9.Initialize("Address1")
        Me.cellColumnManagerRow1Column10.Initialize("OrgName")
        Me.cellColumnManagerRow1Column11.Initialize("Suffix")
        Me.cellColumnManagerRow1Column12.Initialize("LName")
        Me.cellColumnManagerRow1Column13.Initialize("MI")
        Me.cellColumnManagerRow1Column14.Initialize("FName")
        Me.cellColumnManagerRow1Column15.Initialize("Prefix")
        Me.cellColumnManagerRow1Column16.Initialize("Sal6")
        Me.cellColumnManagerRow1Column17.Initialize("Sal 5")
        Me.cellColumnManagerRow1Column18.Initialize("Sal4")
        Me.cellColumnManagerRow1Column19.Initialize("SalMailingLabel")
        Me.cellColumnManagerRow1Column20.Initialize("SalInformal")
        Me.cellColumnManagerRow1Column21.Initialize("SalFormal")
        Me.cellColumnManagerRow1Column22.Initialize("PreferredMethodOfContact")
        Me.cellColumnManagerRow1Column23.Initialize("Title")
        Me.cellColumnManagerRow1Column24.Initialize("WorkPhone")
        Me.cellColumnManagerRow1Column25.Initialize("HomePhone")
        Me.cellColumnManagerRow1Column26.Initialize("Website")
        Me.cellColumnManagerRow1Column27.Initialize("Zip")
        Me.cellColumnManagerRow1Column28.Initialize("State")
        Me.cellColumnManagerRow1Column29.Initialize("City")
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(336, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "E-Mail:"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(417, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(286, 23)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "(indicates profile is flagged NOT to receive faxes)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.TextBox2.Location = New System.Drawing.Point(388, 24)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(24, 19)
        Me.TextBox2.TabIndex = 33
        '
        'chkReplaceGenalAndMainContactInfo
        '
        Me.chkReplaceGenalAndMainContactInfo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceGenalAndMainContactInfo.Location = New System.Drawing.Point(71, 57)
        Me.chkReplaceGenalAndMainContactInfo.Name = "chkReplaceGenalAndMainContactInfo"
        Me.chkReplaceGenalAndMainContactInfo.Size = New System.Drawing.Size(432, 21)
        Me.chkReplaceGenalAndMainContactInfo.TabIndex = 4
        Me.chkReplaceGenalAndMainContactInfo.Text = "REPLACE EMAIL GENERAL INFO WITH MAIN CONTACT INFO"
        '
        'chkEliminateDupEmails
        '
        Me.chkEliminateDupEmails.Checked = True
        Me.chkEliminateDupEmails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEliminateDupEmails.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEliminateDupEmails.Location = New System.Drawing.Point(509, 59)
        Me.chkEliminateDupEmails.Name = "chkEliminateDupEmails"
        Me.chkEliminateDupEmails.Size = New System.Drawing.Size(256, 16)
        Me.chkEliminateDupEmails.TabIndex = 5
        Me.chkEliminateDupEmails.Text = "ELIMINATE DUPLICATE EMAILS"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtSubject)
        Me.TabPage2.Controls.Add(Me.txtMessage)
        Me.TabPage2.Controls.Add(Me.cmdGetMessageHTMLFromURL)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.txtMessageHTMLURL)
        Me.TabPage2.Controls.Add(Me.ddPriority)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.llblHTMLEditor)
        Me.TabPage2.Controls.Add(Me.rdoHTML)
        Me.TabPage2.Controls.Add(Me.rdoText)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(768, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Message"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtSubject.Location = New System.Drawing.Point(17, 67)
        Me.txtSubject.MaxLength = 150
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(743, 22)
        Me.txtSubject.TabIndex = 1
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtMessage.Location = New System.Drawing.Point(16, 116)
        Me.txtMessage.MaxLength = Integer.MaxValue
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(744, 265)
        Me.txtMessage.TabIndex = 2
        '
        'cmdGetMessageHTMLFromURL
        '
        Me.cmdGetMessageHTMLFromURL.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdGetMessageHTMLFromURL.Location = New System.Drawing.Point(673, 387)
        Me.cmdGetMessageHTMLFromURL.Name = "cmdGetMessageHTMLFromURL"
        Me.cmdGetMessageHTMLFromURL.Size = New System.Drawing.Size(87, 23)
        Me.cmdGetMessageHTMLFromURL.TabIndex = 5
        Me.cmdGetMessageHTMLFromURL.Text = "Get HTML"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(15, 391)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(145, 14)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "URL to Message HTML"
        '
        'txtMessageHTMLURL
        '
        Me.txtMessageHTMLURL.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtMessageHTMLURL.Location = New System.Drawing.Point(163, 388)
        Me.txtMessageHTMLURL.Name = "txtMessageHTMLURL"
        Me.txtMessageHTMLURL.Size = New System.Drawing.Size(507, 22)
        Me.txtMessageHTMLURL.TabIndex = 4
        Me.txtMessageHTMLURL.Text = "http://"
        '
        'ddPriority
        '
        Me.ddPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPriority.FormattingEnabled = True
        Me.ddPriority.Items.AddRange(New Object() {"High", "Normal", "Low"})
        Me.ddPriority.Location = New System.Drawing.Point(16, 24)
        Me.ddPriority.Name = "ddPriority"
        Me.ddPriority.Size = New System.Drawing.Size(121, 22)
        Me.ddPriority.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "PRIORITY:"
        '
        'llblHTMLEditor
        '
        Me.llblHTMLEditor.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.llblHTMLEditor.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblHTMLEditor.Location = New System.Drawing.Point(640, 96)
        Me.llblHTMLEditor.Name = "llblHTMLEditor"
        Me.llblHTMLEditor.Size = New System.Drawing.Size(96, 16)
        Me.llblHTMLEditor.TabIndex = 3
        Me.llblHTMLEditor.TabStop = True
        Me.llblHTMLEditor.Text = "HTML Editor"
        Me.llblHTMLEditor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rdoHTML
        '
        Me.rdoHTML.Checked = True
        Me.rdoHTML.Location = New System.Drawing.Point(128, 96)
        Me.rdoHTML.Name = "rdoHTML"
        Me.rdoHTML.Size = New System.Drawing.Size(64, 16)
        Me.rdoHTML.TabIndex = 4
        Me.rdoHTML.TabStop = True
        Me.rdoHTML.Text = "HTML"
        '
        'rdoText
        '
        Me.rdoText.Location = New System.Drawing.Point(208, 96)
        Me.rdoText.Name = "rdoText"
        Me.rdoText.Size = New System.Drawing.Size(56, 16)
        Me.rdoText.TabIndex = 3
        Me.rdoText.Text = "Text"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "MESSAGE:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "SUBJECT:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdRemoveAttachement)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.cmdAddAttachement)
        Me.TabPage3.Controls.Add(Me.lstvAttachements)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(768, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Attachments"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdRemoveAttachement
        '
        Me.cmdRemoveAttachement.Location = New System.Drawing.Point(176, 16)
        Me.cmdRemoveAttachement.Name = "cmdRemoveAttachement"
        Me.cmdRemoveAttachement.Size = New System.Drawing.Size(152, 23)
        Me.cmdRemoveAttachement.TabIndex = 1
        Me.cmdRemoveAttachement.Text = "Remove Attachment"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(352, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Files must be smaller than 4,000 KB in size to send"
        '
        'cmdAddAttachement
        '
        Me.cmdAddAttachement.Location = New System.Drawing.Point(16, 16)
        Me.cmdAddAttachement.Name = "cmdAddAttachement"
        Me.cmdAddAttachement.Size = New System.Drawing.Size(152, 23)
        Me.cmdAddAttachement.TabIndex = 0
        Me.cmdAddAttachement.Text = "Add Attachment"
        '
        'lstvAttachements
        '
        Me.lstvAttachements.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lstvAttachements.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lstvAttachements.FullRowSelect = True
        Me.lstvAttachements.Location = New System.Drawing.Point(16, 56)
        Me.lstvAttachements.MultiSelect = False
        Me.lstvAttachements.Name = "lstvAttachements"
        Me.lstvAttachements.Size = New System.Drawing.Size(736, 333)
        Me.lstvAttachements.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvAttachements.TabIndex = 2
        Me.lstvAttachements.UseCompatibleStateImageBehavior = False
        Me.lstvAttachements.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "File Name"
        Me.ColumnHeader10.Width = 150
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Location"
        Me.ColumnHeader11.Width = 500
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Size"
        Me.ColumnHeader12.Width = 80
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkKeepCommunicatorOpen)
        Me.TabPage4.Controls.Add(Me.cmdTestEmail)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.chkSendLocally)
        Me.TabPage4.Controls.Add(Me.txtSendConfirmationEmail)
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Controls.Add(Me.lblSendingStatus)
        Me.TabPage4.Controls.Add(Me.cmdSend)
        Me.TabPage4.Controls.Add(Me.cmdCancel)
        Me.TabPage4.Controls.Add(Me.grpMailCommands)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(768, 513)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Send"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkKeepCommunicatorOpen
        '
        Me.chkKeepCommunicatorOpen.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.chkKeepCommunicatorOpen.AutoSize = True
        Me.chkKeepCommunicatorOpen.Location = New System.Drawing.Point(8, 480)
        Me.chkKeepCommunicatorOpen.Name = "chkKeepCommunicatorOpen"
        Me.chkKeepCommunicatorOpen.Size = New System.Drawing.Size(362, 18)
        Me.chkKeepCommunicatorOpen.TabIndex = 61
        Me.chkKeepCommunicatorOpen.Text = "Keep the Communicator open after Send (local SMTP)"
        Me.chkKeepCommunicatorOpen.UseVisualStyleBackColor = True
        '
        'cmdTestEmail
        '
        Me.cmdTestEmail.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdTestEmail.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdTestEmail.Location = New System.Drawing.Point(459, 426)
        Me.cmdTestEmail.Name = "cmdTestEmail"
        Me.cmdTestEmail.Size = New System.Drawing.Size(293, 23)
        Me.cmdTestEmail.TabIndex = 4
        Me.cmdTestEmail.Text = "Send Test Email to Confirmation Email Now"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(13, 426)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 23)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Send Confirmation Email to: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSendLocally
        '
        Me.chkSendLocally.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.chkSendLocally.AutoSize = True
        Me.chkSendLocally.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSendLocally.Location = New System.Drawing.Point(18, 405)
        Me.chkSendLocally.Name = "chkSendLocally"
        Me.chkSendLocally.Size = New System.Drawing.Size(715, 18)
        Me.chkSendLocally.TabIndex = 2
        Me.chkSendLocally.Text = "Send Through Local SMTP Server (verify all local SMTP options prior to sending by sending a test email below)"
        '
        'txtSendConfirmationEmail
        '
        Me.txtSendConfirmationEmail.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtSendConfirmationEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSendConfirmationEmail.Location = New System.Drawing.Point(210, 427)
        Me.txtSendConfirmationEmail.Name = "txtSendConfirmationEmail"
        Me.txtSendConfirmationEmail.Size = New System.Drawing.Size(247, 22)
        Me.txtSendConfirmationEmail.TabIndex = 3
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(4, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(764, 316)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(756, 289)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Special Field Options"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.txtALTMembershipLevel)
        Me.GroupBox1.Controls.Add(Me.txtALTDuesAmount)
        Me.GroupBox1.Controls.Add(Me.txtALTDuesAnchorMonth)
        Me.GroupBox1.Controls.Add(Me.txtALTCustField)
        Me.GroupBox1.Controls.Add(Me.txtALTExternalID)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.txtALTCity)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtALTAddress1)
        Me.GroupBox1.Controls.Add(Me.txtALTZip)
        Me.GroupBox1.Controls.Add(Me.txtALTFName)
        Me.GroupBox1.Controls.Add(Me.txtALTState)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtALTReportName)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtALTLName)
        Me.GroupBox1.Controls.Add(Me.txtALTAddress2)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtALTHomePhone)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtALTFax)
        Me.GroupBox1.Controls.Add(Me.txtALTWorkPhone)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtALTOpenInvoicesLink)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtALTPortalLoginLink)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtALTWebsite)
        Me.GroupBox1.Controls.Add(Me.txtALTEmail)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(712, 272)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Special Field Alternate Values"
        '
        'txtALTMembershipLevel
        '
        Me.txtALTMembershipLevel.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTMembershipLevel.Location = New System.Drawing.Point(513, 242)
        Me.txtALTMembershipLevel.MaxLength = 100
        Me.txtALTMembershipLevel.Name = "txtALTMembershipLevel"
        Me.txtALTMembershipLevel.Size = New System.Drawing.Size(192, 22)
        Me.txtALTMembershipLevel.TabIndex = 71
        '
        'txtALTDuesAmount
        '
        Me.txtALTDuesAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTDuesAmount.Location = New System.Drawing.Point(513, 218)
        Me.txtALTDuesAmount.MaxLength = 100
        Me.txtALTDuesAmount.Name = "txtALTDuesAmount"
        Me.txtALTDuesAmount.Size = New System.Drawing.Size(192, 22)
        Me.txtALTDuesAmount.TabIndex = 70
        '
        'txtALTDuesAnchorMonth
        '
        Me.txtALTDuesAnchorMonth.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTDuesAnchorMonth.Location = New System.Drawing.Point(513, 194)
        Me.txtALTDuesAnchorMonth.MaxLength = 100
        Me.txtALTDuesAnchorMonth.Name = "txtALTDuesAnchorMonth"
        Me.txtALTDuesAnchorMonth.Size = New System.Drawing.Size(192, 22)
        Me.txtALTDuesAnchorMonth.TabIndex = 69
        '
        'txtALTCustField
        '
        Me.txtALTCustField.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTCustField.Location = New System.Drawing.Point(513, 170)
        Me.txtALTCustField.MaxLength = 100
        Me.txtALTCustField.Name = "txtALTCustField"
        Me.txtALTCustField.Size = New System.Drawing.Size(192, 22)
        Me.txtALTCustField.TabIndex = 68
        '
        'txtALTExternalID
        '
        Me.txtALTExternalID.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTExternalID.Location = New System.Drawing.Point(513, 146)
        Me.txtALTExternalID.MaxLength = 100
        Me.txtALTExternalID.Name = "txtALTExternalID"
        Me.txtALTExternalID.Size = New System.Drawing.Size(192, 22)
        Me.txtALTExternalID.TabIndex = 63
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label50.Location = New System.Drawing.Point(377, 240)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(128, 24)
        Me.Label50.TabIndex = 62
        Me.Label50.Text = "Membership Level"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label49.Location = New System.Drawing.Point(377, 216)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(128, 24)
        Me.Label49.TabIndex = 61
        Me.Label49.Text = "Dues Amount"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label48.Location = New System.Drawing.Point(377, 192)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(138, 24)
        Me.Label48.TabIndex = 60
        Me.Label48.Text = "Dues Anchor Month"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label47.Location = New System.Drawing.Point(377, 168)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(128, 24)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "Custom Field ID"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label46.Location = New System.Drawing.Point(377, 144)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(128, 24)
        Me.Label46.TabIndex = 58
        Me.Label46.Text = "External ID"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTCity
        '
        Me.txtALTCity.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTCity.Location = New System.Drawing.Point(162, 144)
        Me.txtALTCity.MaxLength = 100
        Me.txtALTCity.Name = "txtALTCity"
        Me.txtALTCity.Size = New System.Drawing.Size(192, 22)
        Me.txtALTCity.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(6, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 24)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "City"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(6, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 24)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Report Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(6, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 24)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Address 2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(6, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Last Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTAddress1
        '
        Me.txtALTAddress1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTAddress1.Location = New System.Drawing.Point(162, 96)
        Me.txtALTAddress1.MaxLength = 100
        Me.txtALTAddress1.Name = "txtALTAddress1"
        Me.txtALTAddress1.Size = New System.Drawing.Size(192, 22)
        Me.txtALTAddress1.TabIndex = 3
        Me.txtALTAddress1.Text = "No Address on Record"
        '
        'txtALTZip
        '
        Me.txtALTZip.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTZip.Location = New System.Drawing.Point(162, 192)
        Me.txtALTZip.MaxLength = 100
        Me.txtALTZip.Name = "txtALTZip"
        Me.txtALTZip.Size = New System.Drawing.Size(192, 22)
        Me.txtALTZip.TabIndex = 7
        '
        'txtALTFName
        '
        Me.txtALTFName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTFName.Location = New System.Drawing.Point(162, 48)
        Me.txtALTFName.MaxLength = 100
        Me.txtALTFName.Name = "txtALTFName"
        Me.txtALTFName.Size = New System.Drawing.Size(192, 22)
        Me.txtALTFName.TabIndex = 1
        Me.txtALTFName.Text = "Valued Friend"
        '
        'txtALTState
        '
        Me.txtALTState.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTState.Location = New System.Drawing.Point(162, 168)
        Me.txtALTState.MaxLength = 100
        Me.txtALTState.Name = "txtALTState"
        Me.txtALTState.Size = New System.Drawing.Size(192, 22)
        Me.txtALTState.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label13.Location = New System.Drawing.Point(6, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 24)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "State/Prov"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTReportName
        '
        Me.txtALTReportName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTReportName.Location = New System.Drawing.Point(162, 24)
        Me.txtALTReportName.MaxLength = 100
        Me.txtALTReportName.Name = "txtALTReportName"
        Me.txtALTReportName.Size = New System.Drawing.Size(192, 22)
        Me.txtALTReportName.TabIndex = 0
        Me.txtALTReportName.Text = "Valued Friend"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label19.Location = New System.Drawing.Point(6, 190)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 24)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Zip/Postal Code"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTLName
        '
        Me.txtALTLName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTLName.Location = New System.Drawing.Point(162, 72)
        Me.txtALTLName.MaxLength = 100
        Me.txtALTLName.Name = "txtALTLName"
        Me.txtALTLName.Size = New System.Drawing.Size(192, 22)
        Me.txtALTLName.TabIndex = 2
        '
        'txtALTAddress2
        '
        Me.txtALTAddress2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTAddress2.Location = New System.Drawing.Point(162, 120)
        Me.txtALTAddress2.MaxLength = 100
        Me.txtALTAddress2.Name = "txtALTAddress2"
        Me.txtALTAddress2.Size = New System.Drawing.Size(192, 22)
        Me.txtALTAddress2.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(6, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 24)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "First Name"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(6, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 24)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Address 1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTHomePhone
        '
        Me.txtALTHomePhone.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTHomePhone.Location = New System.Drawing.Point(162, 216)
        Me.txtALTHomePhone.MaxLength = 100
        Me.txtALTHomePhone.Name = "txtALTHomePhone"
        Me.txtALTHomePhone.Size = New System.Drawing.Size(192, 22)
        Me.txtALTHomePhone.TabIndex = 9
        Me.txtALTHomePhone.Text = "No Home Phone on Record"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label22.Location = New System.Drawing.Point(6, 240)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 24)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Work Phone"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTFax
        '
        Me.txtALTFax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTFax.Location = New System.Drawing.Point(513, 24)
        Me.txtALTFax.MaxLength = 100
        Me.txtALTFax.Name = "txtALTFax"
        Me.txtALTFax.Size = New System.Drawing.Size(192, 22)
        Me.txtALTFax.TabIndex = 11
        Me.txtALTFax.Text = "No Fax Number on Record"
        '
        'txtALTWorkPhone
        '
        Me.txtALTWorkPhone.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTWorkPhone.Location = New System.Drawing.Point(162, 240)
        Me.txtALTWorkPhone.MaxLength = 100
        Me.txtALTWorkPhone.Name = "txtALTWorkPhone"
        Me.txtALTWorkPhone.Size = New System.Drawing.Size(192, 22)
        Me.txtALTWorkPhone.TabIndex = 10
        Me.txtALTWorkPhone.Text = "No Work Phone on Record"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label23.Location = New System.Drawing.Point(377, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 24)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "Fax"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTOpenInvoicesLink
        '
        Me.txtALTOpenInvoicesLink.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTOpenInvoicesLink.Location = New System.Drawing.Point(513, 120)
        Me.txtALTOpenInvoicesLink.MaxLength = 100
        Me.txtALTOpenInvoicesLink.Name = "txtALTOpenInvoicesLink"
        Me.txtALTOpenInvoicesLink.Size = New System.Drawing.Size(192, 22)
        Me.txtALTOpenInvoicesLink.TabIndex = 14
        Me.txtALTOpenInvoicesLink.Text = "No Open Invoices at This Time"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label26.Location = New System.Drawing.Point(377, 120)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(128, 24)
        Me.Label26.TabIndex = 55
        Me.Label26.Text = "Open Invoices Link"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTPortalLoginLink
        '
        Me.txtALTPortalLoginLink.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTPortalLoginLink.Location = New System.Drawing.Point(513, 96)
        Me.txtALTPortalLoginLink.MaxLength = 100
        Me.txtALTPortalLoginLink.Name = "txtALTPortalLoginLink"
        Me.txtALTPortalLoginLink.Size = New System.Drawing.Size(192, 22)
        Me.txtALTPortalLoginLink.TabIndex = 13
        Me.txtALTPortalLoginLink.Tag = ""
        Me.txtALTPortalLoginLink.Text = "Call For Login Information"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label25.Location = New System.Drawing.Point(377, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(116, 24)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "Portal login Link"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label24.Location = New System.Drawing.Point(377, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 24)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "Website"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(377, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 24)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Email"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtALTWebsite
        '
        Me.txtALTWebsite.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTWebsite.Location = New System.Drawing.Point(513, 72)
        Me.txtALTWebsite.MaxLength = 100
        Me.txtALTWebsite.Name = "txtALTWebsite"
        Me.txtALTWebsite.Size = New System.Drawing.Size(192, 22)
        Me.txtALTWebsite.TabIndex = 12
        Me.txtALTWebsite.Text = "No Website on Record"
        '
        'txtALTEmail
        '
        Me.txtALTEmail.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTEmail.Location = New System.Drawing.Point(513, 48)
        Me.txtALTEmail.MaxLength = 100
        Me.txtALTEmail.Name = "txtALTEmail"
        Me.txtALTEmail.Size = New System.Drawing.Size(192, 22)
        Me.txtALTEmail.TabIndex = 8
        Me.txtALTEmail.Text = "No Email Address on Record"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label21.Location = New System.Drawing.Point(6, 216)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 24)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Home Phone"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(756, 290)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "VELVETIX Special Field Options"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox3.Controls.Add(Me.txtALTOwner)
        Me.GroupBox3.Controls.Add(Me.txtALTManagementCo)
        Me.GroupBox3.Controls.Add(Me.txtALTProfileType)
        Me.GroupBox3.Controls.Add(Me.txtALTNoOfUnits)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(712, 134)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "VELVETIX Special Field Alternate Values"
        '
        'txtALTOwner
        '
        Me.txtALTOwner.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTOwner.Location = New System.Drawing.Point(142, 102)
        Me.txtALTOwner.MaxLength = 100
        Me.txtALTOwner.Name = "txtALTOwner"
        Me.txtALTOwner.Size = New System.Drawing.Size(192, 22)
        Me.txtALTOwner.TabIndex = 83
        '
        'txtALTManagementCo
        '
        Me.txtALTManagementCo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTManagementCo.Location = New System.Drawing.Point(142, 78)
        Me.txtALTManagementCo.MaxLength = 100
        Me.txtALTManagementCo.Name = "txtALTManagementCo"
        Me.txtALTManagementCo.Size = New System.Drawing.Size(192, 22)
        Me.txtALTManagementCo.TabIndex = 82
        '
        'txtALTProfileType
        '
        Me.txtALTProfileType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTProfileType.Location = New System.Drawing.Point(142, 54)
        Me.txtALTProfileType.MaxLength = 100
        Me.txtALTProfileType.Name = "txtALTProfileType"
        Me.txtALTProfileType.Size = New System.Drawing.Size(192, 22)
        Me.txtALTProfileType.TabIndex = 81
        '
        'txtALTNoOfUnits
        '
        Me.txtALTNoOfUnits.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtALTNoOfUnits.Location = New System.Drawing.Point(142, 30)
        Me.txtALTNoOfUnits.MaxLength = 100
        Me.txtALTNoOfUnits.Name = "txtALTNoOfUnits"
        Me.txtALTNoOfUnits.Size = New System.Drawing.Size(192, 22)
        Me.txtALTNoOfUnits.TabIndex = 80
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label54.Location = New System.Drawing.Point(6, 100)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(128, 24)
        Me.Label54.TabIndex = 79
        Me.Label54.Text = "Owner"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label53.Location = New System.Drawing.Point(6, 76)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(128, 24)
        Me.Label53.TabIndex = 78
        Me.Label53.Text = "Management Co."
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label52.Location = New System.Drawing.Point(6, 52)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(128, 24)
        Me.Label52.TabIndex = 77
        Me.Label52.Text = "Profile Type"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label51.Location = New System.Drawing.Point(6, 28)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(128, 24)
        Me.Label51.TabIndex = 76
        Me.Label51.Text = "Number of Units"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage6.Controls.Add(Me.grpStandardMail)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(756, 289)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Standard Mail Options"
        '
        'grpStandardMail
        '
        Me.grpStandardMail.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.grpStandardMail.BackColor = System.Drawing.SystemColors.Window
        Me.grpStandardMail.Controls.Add(Me.cmdStandardMailReport)
        Me.grpStandardMail.Controls.Add(Me.txtStandardMailReport)
        Me.grpStandardMail.Controls.Add(Me.Label2)
        Me.grpStandardMail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStandardMail.Location = New System.Drawing.Point(8, 16)
        Me.grpStandardMail.Name = "grpStandardMail"
        Me.grpStandardMail.Size = New System.Drawing.Size(712, 72)
        Me.grpStandardMail.TabIndex = 0
        Me.grpStandardMail.TabStop = False
        Me.grpStandardMail.Text = "Standard Mail Options"
        '
        'cmdStandardMailReport
        '
        Me.cmdStandardMailReport.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdStandardMailReport.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdStandardMailReport.Location = New System.Drawing.Point(672, 32)
        Me.cmdStandardMailReport.Name = "cmdStandardMailReport"
        Me.cmdStandardMailReport.Size = New System.Drawing.Size(32, 23)
        Me.cmdStandardMailReport.TabIndex = 1
        Me.cmdStandardMailReport.Text = "..."
        '
        'txtStandardMailReport
        '
        Me.txtStandardMailReport.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtStandardMailReport.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStandardMailReport.Location = New System.Drawing.Point(16, 32)
        Me.txtStandardMailReport.Name = "txtStandardMailReport"
        Me.txtStandardMailReport.Size = New System.Drawing.Size(656, 22)
        Me.txtStandardMailReport.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Report Letter To Mail"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage7.Controls.Add(Me.GroupBox8)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(756, 289)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Local SMTP Options"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox8.Controls.Add(Me.chkEnableSSL)
        Me.GroupBox8.Controls.Add(Me.cmdApplySMTPChanges)
        Me.GroupBox8.Controls.Add(Me.chkSMTPUseLocalNetworkCredentials)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.cmdLookUpDirectoryPickUpLocation)
        Me.GroupBox8.Controls.Add(Me.txtSMTPIckupLocation)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.ddSMTPDeliveryMethod)
        Me.GroupBox8.Controls.Add(Me.txtSMTPPOrt)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.txtSMTPDomain)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.txtSMTPUsername)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.txtSMTPPassword)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.txtSMTPServer)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(733, 256)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Local SMTP Settings"
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableSSL.Location = New System.Drawing.Point(17, 234)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(305, 18)
        Me.chkEnableSSL.TabIndex = 8
        Me.chkEnableSSL.Text = "Enable SSL Connections To The SMTP Server"
        '
        'cmdApplySMTPChanges
        '
        Me.cmdApplySMTPChanges.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplySMTPChanges.Location = New System.Drawing.Point(513, 232)
        Me.cmdApplySMTPChanges.Name = "cmdApplySMTPChanges"
        Me.cmdApplySMTPChanges.Size = New System.Drawing.Size(207, 23)
        Me.cmdApplySMTPChanges.TabIndex = 9
        Me.cmdApplySMTPChanges.Text = "Apply SMTP Option Changes"
        Me.cmdApplySMTPChanges.Visible = False
        '
        'chkSMTPUseLocalNetworkCredentials
        '
        Me.chkSMTPUseLocalNetworkCredentials.AutoSize = True
        Me.chkSMTPUseLocalNetworkCredentials.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPUseLocalNetworkCredentials.Location = New System.Drawing.Point(17, 126)
        Me.chkSMTPUseLocalNetworkCredentials.Name = "chkSMTPUseLocalNetworkCredentials"
        Me.chkSMTPUseLocalNetworkCredentials.Size = New System.Drawing.Size(446, 18)
        Me.chkSMTPUseLocalNetworkCredentials.TabIndex = 4
        Me.chkSMTPUseLocalNetworkCredentials.Text = "Use Windows User Credentials to Authenticate to the SMTP Server"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(14, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(151, 18)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "SMTP Pickup Location"
        '
        'cmdLookUpDirectoryPickUpLocation
        '
        Me.cmdLookUpDirectoryPickUpLocation.Location = New System.Drawing.Point(693, 97)
        Me.cmdLookUpDirectoryPickUpLocation.Name = "cmdLookUpDirectoryPickUpLocation"
        Me.cmdLookUpDirectoryPickUpLocation.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpDirectoryPickUpLocation.TabIndex = 16
        Me.cmdLookUpDirectoryPickUpLocation.Text = "..."
        '
        'txtSMTPIckupLocation
        '
        Me.txtSMTPIckupLocation.Location = New System.Drawing.Point(172, 98)
        Me.txtSMTPIckupLocation.Name = "txtSMTPIckupLocation"
        Me.txtSMTPIckupLocation.Size = New System.Drawing.Size(522, 22)
        Me.txtSMTPIckupLocation.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(15, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(151, 18)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "SMTP Delivery Method"
        '
        'ddSMTPDeliveryMethod
        '
        Me.ddSMTPDeliveryMethod.DataSource = Me.dsSMTPDeliveryMethod
        Me.ddSMTPDeliveryMethod.DisplayMember = "Table1.DeliveryMethodDescr"
        Me.ddSMTPDeliveryMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSMTPDeliveryMethod.FormattingEnabled = True
        Me.ddSMTPDeliveryMethod.Location = New System.Drawing.Point(172, 70)
        Me.ddSMTPDeliveryMethod.Name = "ddSMTPDeliveryMethod"
        Me.ddSMTPDeliveryMethod.Size = New System.Drawing.Size(548, 22)
        Me.ddSMTPDeliveryMethod.TabIndex = 2
        Me.ddSMTPDeliveryMethod.ValueMember = "Table1.DeliveryMethod"
        '
        'dsSMTPDeliveryMethod
        '
        Me.dsSMTPDeliveryMethod.DataSetName = "NewDataSet"
        Me.dsSMTPDeliveryMethod.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn3, Me.DataColumn4})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "DeliveryMethod"
        Me.DataColumn3.DataType = GetType(Integer)
        Me.DataColumn3.DefaultValue = 0
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "DeliveryMethodDescr"
        Me.DataColumn4.DefaultValue = ""
        '
        'txtSMTPPOrt
        '
        Me.txtSMTPPOrt.Location = New System.Drawing.Point(172, 42)
        Me.txtSMTPPOrt.Name = "txtSMTPPOrt"
        Me.txtSMTPPOrt.Size = New System.Drawing.Size(72, 22)
        Me.txtSMTPPOrt.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(14, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(151, 18)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "SMTP Port"
        '
        'txtSMTPDomain
        '
        Me.txtSMTPDomain.Location = New System.Drawing.Point(172, 206)
        Me.txtSMTPDomain.Name = "txtSMTPDomain"
        Me.txtSMTPDomain.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPDomain.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(14, 209)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(151, 18)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "SMTP Domain"
        '
        'txtSMTPUsername
        '
        Me.txtSMTPUsername.Location = New System.Drawing.Point(172, 150)
        Me.txtSMTPUsername.Name = "txtSMTPUsername"
        Me.txtSMTPUsername.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPUsername.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(14, 153)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(151, 18)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "SMTP Username"
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.Location = New System.Drawing.Point(172, 178)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = "*"c
        Me.txtSMTPPassword.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPPassword.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(14, 181)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(151, 18)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "SMTP Password"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.Location = New System.Drawing.Point(172, 13)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPServer.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(14, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(131, 18)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "SMTP Server"
        '
        'lblSendingStatus
        '
        Me.lblSendingStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblSendingStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSendingStatus.Location = New System.Drawing.Point(326, 452)
        Me.lblSendingStatus.Name = "lblSendingStatus"
        Me.lblSendingStatus.Size = New System.Drawing.Size(416, 24)
        Me.lblSendingStatus.TabIndex = 60
        Me.lblSendingStatus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdSend.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.Location = New System.Drawing.Point(8, 452)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(152, 23)
        Me.cmdSend.TabIndex = 5
        Me.cmdSend.Text = "Send"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(168, 452)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(152, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'grpMailCommands
        '
        Me.grpMailCommands.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.grpMailCommands.BackColor = System.Drawing.SystemColors.Window
        Me.grpMailCommands.Controls.Add(Me.Label42)
        Me.grpMailCommands.Controls.Add(Me.Label12)
        Me.grpMailCommands.Controls.Add(Me.dteDateToSend)
        Me.grpMailCommands.Controls.Add(Me.chkDelayedSend)
        Me.grpMailCommands.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMailCommands.Location = New System.Drawing.Point(4, 364)
        Me.grpMailCommands.Name = "grpMailCommands"
        Me.grpMailCommands.Size = New System.Drawing.Size(748, 39)
        Me.grpMailCommands.TabIndex = 1
        Me.grpMailCommands.TabStop = False
        Me.grpMailCommands.Text = "Send Options"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(558, 17)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 14)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "Eastern Time"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(132, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 16)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Date And Time To Send"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dteDateToSend
        '
        Me.dteDateToSend.CustomFormat = "MM/dd/yyyy hh:mm:ss  tt"
        Me.dteDateToSend.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDateToSend.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteDateToSend.Location = New System.Drawing.Point(322, 13)
        Me.dteDateToSend.Name = "dteDateToSend"
        Me.dteDateToSend.Size = New System.Drawing.Size(230, 22)
        Me.dteDateToSend.TabIndex = 1
        '
        'chkDelayedSend
        '
        Me.chkDelayedSend.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDelayedSend.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelayedSend.Location = New System.Drawing.Point(14, 17)
        Me.chkDelayedSend.Name = "chkDelayedSend"
        Me.chkDelayedSend.Size = New System.Drawing.Size(112, 18)
        Me.chkDelayedSend.TabIndex = 0
        Me.chkDelayedSend.Text = "Delayed Send"
        '
        'tpExactTarget
        '
        Me.tpExactTarget.Controls.Add(Me.lnkExactTargetInfo)
        Me.tpExactTarget.Controls.Add(Me.Label41)
        Me.tpExactTarget.Controls.Add(Me.txtETLinks)
        Me.tpExactTarget.Controls.Add(Me.lblETStatus)
        Me.tpExactTarget.Controls.Add(Me.Label40)
        Me.tpExactTarget.Controls.Add(Me.ddETListType)
        Me.tpExactTarget.Controls.Add(Me.Label39)
        Me.tpExactTarget.Controls.Add(Me.cmdUploadToExactTarget)
        Me.tpExactTarget.Controls.Add(Me.txtETListName)
        Me.tpExactTarget.Controls.Add(Me.lnkET)
        Me.tpExactTarget.Location = New System.Drawing.Point(4, 23)
        Me.tpExactTarget.Name = "tpExactTarget"
        Me.tpExactTarget.Size = New System.Drawing.Size(768, 513)
        Me.tpExactTarget.TabIndex = 4
        Me.tpExactTarget.Text = "Exact Target"
        Me.tpExactTarget.UseVisualStyleBackColor = True
        '
        'lnkExactTargetInfo
        '
        Me.lnkExactTargetInfo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lnkExactTargetInfo.AutoSize = True
        Me.lnkExactTargetInfo.Location = New System.Drawing.Point(603, 19)
        Me.lnkExactTargetInfo.Name = "lnkExactTargetInfo"
        Me.lnkExactTargetInfo.Size = New System.Drawing.Size(144, 14)
        Me.lnkExactTargetInfo.TabIndex = 9
        Me.lnkExactTargetInfo.TabStop = True
        Me.lnkExactTargetInfo.Text = "What is Exact Target?"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 123)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(333, 14)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "LINKS THAT CAN BE USED IN EXACT TARGET EMAILS:"
        '
        'txtETLinks
        '
        Me.txtETLinks.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtETLinks.Location = New System.Drawing.Point(11, 140)
        Me.txtETLinks.Multiline = True
        Me.txtETLinks.Name = "txtETLinks"
        Me.txtETLinks.ReadOnly = True
        Me.txtETLinks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtETLinks.Size = New System.Drawing.Size(737, 268)
        Me.txtETLinks.TabIndex = 7
        '
        'lblETStatus
        '
        Me.lblETStatus.AutoSize = True
        Me.lblETStatus.Location = New System.Drawing.Point(9, 100)
        Me.lblETStatus.Name = "lblETStatus"
        Me.lblETStatus.Size = New System.Drawing.Size(0, 14)
        Me.lblETStatus.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(454, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 14)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "List Type"
        '
        'ddETListType
        '
        Me.ddETListType.FormattingEnabled = True
        Me.ddETListType.Items.AddRange(New Object() {"Public", "Private"})
        Me.ddETListType.Location = New System.Drawing.Point(457, 65)
        Me.ddETListType.Name = "ddETListType"
        Me.ddETListType.Size = New System.Drawing.Size(120, 22)
        Me.ddETListType.TabIndex = 4
        Me.ddETListType.Text = "Public"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(151, 14)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Exact Target List Name"
        '
        'cmdUploadToExactTarget
        '
        Me.cmdUploadToExactTarget.Location = New System.Drawing.Point(583, 65)
        Me.cmdUploadToExactTarget.Name = "cmdUploadToExactTarget"
        Me.cmdUploadToExactTarget.Size = New System.Drawing.Size(165, 23)
        Me.cmdUploadToExactTarget.TabIndex = 2
        Me.cmdUploadToExactTarget.Text = "Upload to Exact Target"
        Me.cmdUploadToExactTarget.UseVisualStyleBackColor = True
        '
        'txtETListName
        '
        Me.txtETListName.Location = New System.Drawing.Point(12, 65)
        Me.txtETListName.Name = "txtETListName"
        Me.txtETListName.Size = New System.Drawing.Size(439, 22)
        Me.txtETListName.TabIndex = 1
        '
        'lnkET
        '
        Me.lnkET.AutoSize = True
        Me.lnkET.Location = New System.Drawing.Point(8, 19)
        Me.lnkET.Name = "lnkET"
        Me.lnkET.Size = New System.Drawing.Size(123, 14)
        Me.lnkET.TabIndex = 0
        Me.lnkET.TabStop = True
        Me.lnkET.Text = "Open Exact Target"
        '
        'tpConstantContact
        '
        Me.tpConstantContact.Controls.Add(Me.Label45)
        Me.tpConstantContact.Controls.Add(Me.Label44)
        Me.tpConstantContact.Controls.Add(Me.txtCCLinks)
        Me.tpConstantContact.Controls.Add(Me.Label43)
        Me.tpConstantContact.Controls.Add(Me.rdoCCExistingList)
        Me.tpConstantContact.Controls.Add(Me.rdoCCNewList)
        Me.tpConstantContact.Controls.Add(Me.ddCCList)
        Me.tpConstantContact.Controls.Add(Me.lblCCListName)
        Me.tpConstantContact.Controls.Add(Me.cmdUploadToConstantContact)
        Me.tpConstantContact.Controls.Add(Me.txtCCListName)
        Me.tpConstantContact.Controls.Add(Me.lnkOpenConstantContact)
        Me.tpConstantContact.Location = New System.Drawing.Point(4, 23)
        Me.tpConstantContact.Name = "tpConstantContact"
        Me.tpConstantContact.Size = New System.Drawing.Size(768, 513)
        Me.tpConstantContact.TabIndex = 5
        Me.tpConstantContact.Text = "Constant Contact"
        Me.tpConstantContact.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label45.Location = New System.Drawing.Point(8, 179)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(736, 40)
        Me.Label45.TabIndex = 21
        Me.Label45.Text = "These links can be used when using Constant Contacts templates for creating email.    The links will not work when creating html-based emails outside of Constant Contact."
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(9, 161)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(371, 14)
        Me.Label44.TabIndex = 20
        Me.Label44.Text = "LINKS THAT CAN BE USED IN CONSTANT CONTACT EMAILS:"
        '
        'txtCCLinks
        '
        Me.txtCCLinks.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtCCLinks.Location = New System.Drawing.Point(11, 222)
        Me.txtCCLinks.Multiline = True
        Me.txtCCLinks.Name = "txtCCLinks"
        Me.txtCCLinks.ReadOnly = True
        Me.txtCCLinks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCCLinks.Size = New System.Drawing.Size(737, 205)
        Me.txtCCLinks.TabIndex = 19
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(9, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(380, 14)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "Add the selected profiles to your Constant Contact account"
        '
        'rdoCCExistingList
        '
        Me.rdoCCExistingList.AutoSize = True
        Me.rdoCCExistingList.Location = New System.Drawing.Point(156, 37)
        Me.rdoCCExistingList.Name = "rdoCCExistingList"
        Me.rdoCCExistingList.Size = New System.Drawing.Size(173, 18)
        Me.rdoCCExistingList.TabIndex = 17
        Me.rdoCCExistingList.Text = "Replace an existing list "
        Me.rdoCCExistingList.UseVisualStyleBackColor = True
        '
        'rdoCCNewList
        '
        Me.rdoCCNewList.AutoSize = True
        Me.rdoCCNewList.Checked = True
        Me.rdoCCNewList.Location = New System.Drawing.Point(12, 37)
        Me.rdoCCNewList.Name = "rdoCCNewList"
        Me.rdoCCNewList.Size = New System.Drawing.Size(121, 18)
        Me.rdoCCNewList.TabIndex = 16
        Me.rdoCCNewList.TabStop = True
        Me.rdoCCNewList.Text = "Create new list"
        Me.rdoCCNewList.UseVisualStyleBackColor = True
        '
        'ddCCList
        '
        Me.ddCCList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCCList.FormattingEnabled = True
        Me.ddCCList.Location = New System.Drawing.Point(12, 82)
        Me.ddCCList.Name = "ddCCList"
        Me.ddCCList.Size = New System.Drawing.Size(465, 22)
        Me.ddCCList.TabIndex = 14
        '
        'lblCCListName
        '
        Me.lblCCListName.AutoSize = True
        Me.lblCCListName.Location = New System.Drawing.Point(9, 65)
        Me.lblCCListName.Name = "lblCCListName"
        Me.lblCCListName.Size = New System.Drawing.Size(101, 14)
        Me.lblCCListName.TabIndex = 13
        Me.lblCCListName.Text = "New List Name"
        '
        'cmdUploadToConstantContact
        '
        Me.cmdUploadToConstantContact.Location = New System.Drawing.Point(12, 119)
        Me.cmdUploadToConstantContact.Name = "cmdUploadToConstantContact"
        Me.cmdUploadToConstantContact.Size = New System.Drawing.Size(276, 23)
        Me.cmdUploadToConstantContact.TabIndex = 12
        Me.cmdUploadToConstantContact.Text = "Upload List to Constant Contact"
        Me.cmdUploadToConstantContact.UseVisualStyleBackColor = True
        '
        'txtCCListName
        '
        Me.txtCCListName.Location = New System.Drawing.Point(12, 82)
        Me.txtCCListName.Name = "txtCCListName"
        Me.txtCCListName.Size = New System.Drawing.Size(465, 22)
        Me.txtCCListName.TabIndex = 11
        '
        'lnkOpenConstantContact
        '
        Me.lnkOpenConstantContact.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lnkOpenConstantContact.AutoSize = True
        Me.lnkOpenConstantContact.Location = New System.Drawing.Point(592, 10)
        Me.lnkOpenConstantContact.Name = "lnkOpenConstantContact"
        Me.lnkOpenConstantContact.Size = New System.Drawing.Size(156, 14)
        Me.lnkOpenConstantContact.TabIndex = 10
        Me.lnkOpenConstantContact.TabStop = True
        Me.lnkOpenConstantContact.Text = "Open Constant Contact"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem3})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Cut"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Copy"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "Paste"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.mnuFName, Me.mnuLName, Me.mnuAddress1, Me.mnuAddress2, Me.mnuCity, Me.mnuState, Me.mnuZip, Me.mnuEmail, Me.mnuHomePhone, Me.mnuWorkPhone, Me.mnuFax, Me.mnuWebsite, Me.MenuItem9, Me.MenuItem10, Me.MenuItem14, Me.MenuItem12, Me.MenuItem16, Me.mnuOpenInvoicesLink, Me.mnuPortalLoginLink, Me.MenuItem11, Me.MenuItem27, Me.MenuItem28, Me.MenuItem31, Me.MenuItem29, Me.MenuItem30, Me.MenuItem32, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37, Me.MenuItem38, Me.MenuItem44, Me.MenuItem45, Me.MenuItem43, Me.MenuItem39, Me.MenuItem40, Me.MenuItem41, Me.MenuItem42})
        Me.MenuItem3.Text = "Insert Special Field"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Report Name (Org Name Or Full Individual Name)"
        '
        'mnuFName
        '
        Me.mnuFName.Index = 1
        Me.mnuFName.Text = "First Name *"
        '
        'mnuLName
        '
        Me.mnuLName.Index = 2
        Me.mnuLName.Text = "Last Name *"
        '
        'mnuAddress1
        '
        Me.mnuAddress1.Index = 3
        Me.mnuAddress1.Text = "Address 1"
        '
        'mnuAddress2
        '
        Me.mnuAddress2.Index = 4
        Me.mnuAddress2.Text = "Address 2"
        '
        'mnuCity
        '
        Me.mnuCity.Index = 5
        Me.mnuCity.Text = "City"
        '
        'mnuState
        '
        Me.mnuState.Index = 6
        Me.mnuState.Text = "State/Prov"
        '
        'mnuZip
        '
        Me.mnuZip.Index = 7
        Me.mnuZip.Text = "Zip/Postal Code"
        '
        'mnuEmail
        '
        Me.mnuEmail.Index = 8
        Me.mnuEmail.Text = "Email *"
        '
        'mnuHomePhone
        '
        Me.mnuHomePhone.Index = 9
        Me.mnuHomePhone.Text = "Home Phone"
        '
        'mnuWorkPhone
        '
        Me.mnuWorkPhone.Index = 10
        Me.mnuWorkPhone.Text = "Work Phone"
        '
        'mnuFax
        '
        Me.mnuFax.Index = 11
        Me.mnuFax.Text = "Fax"
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Index = 12
        Me.mnuWebsite.Text = "Website"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 13
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 14
        Me.MenuItem10.Text = "Today's Short Date"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 15
        Me.MenuItem14.Text = "Today's Long Date"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 16
        Me.MenuItem12.Text = "Today's Day Name"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 17
        Me.MenuItem16.Text = "-"
        '
        'mnuOpenInvoicesLink
        '
        Me.mnuOpenInvoicesLink.Index = 18
        Me.mnuOpenInvoicesLink.Text = "Open Invoices Link"
        '
        'mnuPortalLoginLink
        '
        Me.mnuPortalLoginLink.Index = 19
        Me.mnuPortalLoginLink.Text = "Portal Login Credentials Link (Username/Password)"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 20
        Me.MenuItem11.Text = "Unsubscribe Link"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 21
        Me.MenuItem27.Text = "Business Connect Request List"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 22
        Me.MenuItem28.Text = "Update Profile Link"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 23
        Me.MenuItem31.Text = "Update Affiliations Link"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 24
        Me.MenuItem29.Text = "Survey Link"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 25
        Me.MenuItem30.Text = "Referral Report Link"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 26
        Me.MenuItem32.Text = "Encrypted ProfileID (Append to URL querystring in MO links to allow for an automatic login )"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 27
        Me.MenuItem33.Text = "Update Social Media Link"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 28
        Me.MenuItem34.Text = "External ID"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 29
        Me.MenuItem35.Text = "Custom Field ID"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 30
        Me.MenuItem36.Text = "Dues Month"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 31
        Me.MenuItem37.Text = "Dues Amount"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 32
        Me.MenuItem38.Text = "Membership Level"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 33
        Me.MenuItem44.Text = "Mailing Address"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 34
        Me.MenuItem45.Text = "Billing Address"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 35
        Me.MenuItem43.Text = "-"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 36
        Me.MenuItem39.Text = "Number of Units"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 37
        Me.MenuItem40.Text = "Profile Type"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 38
        Me.MenuItem41.Text = "Management Company"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 39
        Me.MenuItem42.Text = "Owner"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandTimeout = 0
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.Title = "Select a file to attach"
        '
        'chkCreateContact
        '
        Me.chkCreateContact.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateContact.Location = New System.Drawing.Point(8, 16)
        Me.chkCreateContact.Name = "chkCreateContact"
        Me.chkCreateContact.Size = New System.Drawing.Size(204, 24)
        Me.chkCreateContact.TabIndex = 13
        Me.chkCreateContact.Text = "Create Contact Record"
        '
        'ddContactType
        '
        Me.ddContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContactType.Enabled = False
        Me.ddContactType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddContactType.FormattingEnabled = True
        Me.ddContactType.Location = New System.Drawing.Point(332, 16)
        Me.ddContactType.Name = "ddContactType"
        Me.ddContactType.Size = New System.Drawing.Size(264, 22)
        Me.ddContactType.TabIndex = 0
        Me.ddContactType.TabStop = False
        '
        'dsGenericDataSet
        '
        Me.dsGenericDataSet.DataSetName = "NewDataSet"
        Me.dsGenericDataSet.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daGenericDataAdapter
        '
        Me.daGenericDataAdapter.DeleteCommand = Me.SqlDeleteCommand1
        Me.daGenericDataAdapter.InsertCommand = Me.SqlInsertCommand1
        Me.daGenericDataAdapter.SelectCommand = Me.SqlSelectCommand1
        Me.daGenericDataAdapter.UpdateCommand = Me.SqlUpdateCommand1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(212, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Contact Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCreateContact)
        Me.GroupBox2.Controls.Add(Me.ddContactType)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(606, 48)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contact"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "FolderBrowserDialog1"
        '
        'cmdAppendList
        '
        Me.cmdAppendList.Location = New System.Drawing.Point(142, 64)
        Me.cmdAppendList.Name = "cmdAppendList"
        Me.cmdAppendList.Size = New System.Drawing.Size(128, 23)
        Me.cmdAppendList.TabIndex = 5
        Me.cmdAppendList.Text = "Append List"
        Me.cmdAppendList.UseVisualStyleBackColor = True
        '
        'cmdLoadDataView
        '
        Me.cmdLoadDataView.Location = New System.Drawing.Point(8, 64)
        Me.cmdLoadDataView.Name = "cmdLoadDataView"
        Me.cmdLoadDataView.Size = New System.Drawing.Size(128, 23)
        Me.cmdLoadDataView.TabIndex = 4
        Me.cmdLoadDataView.Text = "Load List"
        Me.cmdLoadDataView.UseVisualStyleBackColor = True
        '
        'frmMailer
        '
        Me.ClientSize = New System.Drawing.Size(772, 596)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lstTOProfileIDs)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMailer"
        Me.Text = "Communicator"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpSendToPreDetermined.ResumeLayout(False)
        Me.grpSendToPreDetermined.PerformLayout()
        Me.grpBatch.ResumeLayout(False)
        Me.grpBatch.PerformLayout()
        CType(Me.dsDataViews, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSendToQuery.ResumeLayout(False)
        Me.grpSendToQuery.PerformLayout()
        CType(Me.dgTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.grpStandardMail.ResumeLayout(False)
        Me.grpStandardMail.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.dsSMTPDeliveryMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMailCommands.ResumeLayout(False)
        Me.grpMailCommands.PerformLayout()
        Me.tpExactTarget.ResumeLayout(False)
        Me.tpExactTarget.PerformLayout()
        Me.tpConstantContact.ResumeLayout(False)
        Me.tpConstantContact.PerformLayout()
        CType(Me.dsGenericDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
