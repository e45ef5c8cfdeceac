Partial Class frmCapWizData
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgProfiles = New Xceed.Grid.GridControl()
        Me.colFIRST = New Xceed.Grid.DataBoundColumn()
        Me.colLAST = New Xceed.Grid.DataBoundColumn()
        Me.colPREFIX = New Xceed.Grid.DataBoundColumn()
        Me.colEMAIL = New Xceed.Grid.DataBoundColumn()
        Me.colADDRESS = New Xceed.Grid.DataBoundColumn()
        Me.colCITY = New Xceed.Grid.DataBoundColumn()
        Me.colSTATE = New Xceed.Grid.DataBoundColumn()
        Me.colAZIP = New Xceed.Grid.DataBoundColumn()
        Me.colBZIP = New Xceed.Grid.DataBoundColumn()
        Me.colPHONE = New Xceed.Grid.DataBoundColumn()
        Me.colFAX = New Xceed.Grid.DataBoundColumn()
        Me.colEXTERNAL_ID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1FIRST = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LAST = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PREFIX = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EMAIL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ADDRESS = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CITY = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STATE = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AZIP = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BZIP = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PHONE = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FAX = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EXTERNAL_ID = New Xceed.Grid.DataCell()
        Me.dsCapWiz = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1FIRST = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LAST = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PREFIX = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EMAIL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ADDRESS = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CITY = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STATE = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AZIP = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BZIP = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PHONE = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FAX = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EXTERNAL_ID = New Xceed.Grid.ColumnManagerCell()
        Me.cmdSelectProfiles = New System.Windows.Forms.Button()
        Me.cmdSync = New System.Windows.Forms.Button()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkShowFiles = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ddMode = New System.Windows.Forms.ComboBox()
        Me.cmdUpdateReps = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lnkGetData = New System.Windows.Forms.LinkLabel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.tblUpdateCapWizProfiles = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDownloadParameters = New System.Windows.Forms.Label()
        Me.rdoDownloadAll = New System.Windows.Forms.RadioButton()
        Me.pnlUpdateCapWizDates = New System.Windows.Forms.FlowLayoutPanel()
        Me.dteDownloadUpdatedMinDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDownloadRangeTo = New System.Windows.Forms.Label()
        Me.dteDownloadUpdatedMaxDate = New System.Windows.Forms.DateTimePicker()
        Me.rdoDownloadDateRange = New System.Windows.Forms.RadioButton()
        Me.chkIncludeActionsAndMessages = New System.Windows.Forms.CheckBox()
        Me.pnlUpdateCapWizUpdate = New System.Windows.Forms.FlowLayoutPanel()
        Me.dgCapWizProfiles = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colcapwiz_id = New Xceed.Grid.DataBoundColumn()
        Me.colsubscription_status = New Xceed.Grid.DataBoundColumn()
        Me.colfederal_district = New Xceed.Grid.DataBoundColumn()
        Me.colstate_district_upper = New Xceed.Grid.DataBoundColumn()
        Me.colstate_district_lower = New Xceed.Grid.DataBoundColumn()
        Me.collast_update = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2capwiz_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2subscription_status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2federal_district = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2state_district_upper = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2state_district_lower = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2last_update = New Xceed.Grid.DataCell()
        Me.DsCapWiz_Profiles1 = New Belbenix.dsCapWiz_Profiles()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2capwiz_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2subscription_status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2federal_district = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2state_district_upper = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2state_district_lower = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2last_update = New Xceed.Grid.ColumnManagerCell()
        Me.cmdUpdateCapWizProfiles = New System.Windows.Forms.Button()
        Me.lblUpdateCapWizProfiles = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgCapWizOfficials = New Xceed.Grid.GridControl()
        Me.colID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colcapwiz_id1 = New Xceed.Grid.DataBoundColumn()
        Me.coltitle = New Xceed.Grid.DataBoundColumn()
        Me.colfirst_name = New Xceed.Grid.DataBoundColumn()
        Me.collast_name = New Xceed.Grid.DataBoundColumn()
        Me.colparty = New Xceed.Grid.DataBoundColumn()
        Me.coloffice = New Xceed.Grid.DataBoundColumn()
        Me.coldistrict = New Xceed.Grid.DataBoundColumn()
        Me.colurl = New Xceed.Grid.DataBoundColumn()
        Me.colfull_description = New Xceed.Grid.DataBoundColumn()
        Me.colseat_id = New Xceed.Grid.DataBoundColumn()
        Me.colRepType = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3capwiz_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3first_name = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3last_name = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3party = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3office = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3district = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3url = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3full_description = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3seat_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3RepType = New Xceed.Grid.DataCell()
        Me.DsCapWiz_ProfileReps1 = New Belbenix.dsCapWiz_ProfileReps()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3capwiz_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3first_name = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3last_name = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3party = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3office = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3district = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3url = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3full_description = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3seat_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3RepType = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgCapWizActions = New Xceed.Grid.GridControl()
        Me.colID2 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID2 = New Xceed.Grid.DataBoundColumn()
        Me.colcapwiz_id2 = New Xceed.Grid.DataBoundColumn()
        Me.colaction_date = New Xceed.Grid.DataBoundColumn()
        Me.colrecipient_full = New Xceed.Grid.DataBoundColumn()
        Me.colalert = New Xceed.Grid.DataBoundColumn()
        Me.colsubject = New Xceed.Grid.DataBoundColumn()
        Me.colintended_delivery_method = New Xceed.Grid.DataBoundColumn()
        Me.colactual_delivery_method = New Xceed.Grid.DataBoundColumn()
        Me.coldelivery_status = New Xceed.Grid.DataBoundColumn()
        Me.colalert_id = New Xceed.Grid.DataBoundColumn()
        Me.colmessage_id = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4capwiz_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4action_date = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4recipient_full = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4alert = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4intended_delivery_method = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4actual_delivery_method = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4delivery_status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4alert_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4message_id = New Xceed.Grid.DataCell()
        Me.DsCapWizProfileActions1 = New Belbenix.dsCapWizProfileActions()
        Me.GroupByRow4 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4capwiz_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4action_date = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4recipient_full = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4alert = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4intended_delivery_method = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4actual_delivery_method = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4delivery_status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4alert_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4message_id = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgCapWizMessages = New Xceed.Grid.GridControl()
        Me.colID3 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID3 = New Xceed.Grid.DataBoundColumn()
        Me.coldate_sent = New Xceed.Grid.DataBoundColumn()
        Me.colsubject1 = New Xceed.Grid.DataBoundColumn()
        Me.coldelivery_status1 = New Xceed.Grid.DataBoundColumn()
        Me.colmessage_id1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5date_sent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5delivery_status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5message_id = New Xceed.Grid.DataCell()
        Me.DsCapWizProfileMessages1 = New Belbenix.dsCapWizProfileMessages()
        Me.GroupByRow5 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5date_sent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5delivery_status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5message_id = New Xceed.Grid.ColumnManagerCell()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lnkCapWizHome = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkCapWizAdmin = New System.Windows.Forms.LinkLabel()
        Me.cellColumnManagerRow1FIRST1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FIRST1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1LAST1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1LAST1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PREFIX1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PREFIX1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EMAIL1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EMAIL1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ADDRESS1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ADDRESS1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CITY1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CITY1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1STATE1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1STATE1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AZIP1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AZIP1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BZIP1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BZIP1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PHONE1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PHONE1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1FAX1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FAX1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1EXTERNAL_ID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1EXTERNAL_ID1 = New Xceed.Grid.DataCell()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCapWiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tblUpdateCapWizProfiles.SuspendLayout()
        Me.pnlUpdateCapWizDates.SuspendLayout()
        Me.pnlUpdateCapWizUpdate.SuspendLayout()
        CType(Me.dgCapWizProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCapWiz_Profiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgCapWizOfficials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCapWiz_ProfileReps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgCapWizActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCapWizProfileActions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgCapWizMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCapWizProfileMessages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgProfiles
        '
        Me.dgProfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgProfiles.DataMember = "Table1"
        Me.dgProfiles.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProfiles.DataSource = Me.dsCapWiz
        Me.dgProfiles.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProfiles.Location = New System.Drawing.Point(3, 61)
        Me.dgProfiles.Name = "dgProfiles"
        Me.dgProfiles.Size = New System.Drawing.Size(727, 466)
        Me.dgProfiles.TabIndex = 0
        '
        'colFIRST
        '
        Me.colFIRST.Title = "FIRST"
        Me.colFIRST.VisibleIndex = 0
        '
        'colLAST
        '
        Me.colLAST.Title = "LAST"
        Me.colLAST.VisibleIndex = 1
        '
        'colPREFIX
        '
        Me.colPREFIX.Title = "PREFIX"
        Me.colPREFIX.VisibleIndex = 2
        '
        'colEMAIL
        '
        Me.colEMAIL.Title = "EMAIL"
        Me.colEMAIL.VisibleIndex = 3
        '
        'colADDRESS
        '
        Me.colADDRESS.Title = "ADDRESS"
        Me.colADDRESS.VisibleIndex = 4
        '
        'colCITY
        '
        Me.colCITY.Title = "CITY"
        Me.colCITY.VisibleIndex = 5
        '
        'colSTATE
        '
        Me.colSTATE.Title = "STATE"
        Me.colSTATE.VisibleIndex = 6
        '
        'colAZIP
        '
        Me.colAZIP.Title = "AZIP"
        Me.colAZIP.VisibleIndex = 7
        '
        'colBZIP
        '
        Me.colBZIP.Title = "BZIP"
        Me.colBZIP.VisibleIndex = 8
        '
        'colPHONE
        '
        Me.colPHONE.Title = "PHONE"
        Me.colPHONE.VisibleIndex = 9
        '
        'colFAX
        '
        Me.colFAX.Title = "FAX"
        Me.colFAX.VisibleIndex = 10
        '
        'colEXTERNAL_ID
        '
        Me.colEXTERNAL_ID.Title = "EXTERNAL_ID"
        Me.colEXTERNAL_ID.VisibleIndex = 11
        '
        'dsCapWiz
        '
        Me.dsCapWiz.DataSetName = "NewDataSet"
        Me.dsCapWiz.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "FIRST"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "LAST"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "PREFIX"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "EMAIL"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ADDRESS"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "CITY"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "STATE"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "AZIP"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "BZIP"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "PHONE"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "FAX"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "EXTERNAL_ID"
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'cmdSelectProfiles
        '
        Me.cmdSelectProfiles.Location = New System.Drawing.Point(3, 32)
        Me.cmdSelectProfiles.Name = "cmdSelectProfiles"
        Me.cmdSelectProfiles.Size = New System.Drawing.Size(138, 23)
        Me.cmdSelectProfiles.TabIndex = 1
        Me.cmdSelectProfiles.Text = "Select Profiles..."
        Me.cmdSelectProfiles.UseVisualStyleBackColor = True
        '
        'cmdSync
        '
        Me.cmdSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSync.Location = New System.Drawing.Point(6, 535)
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.Size = New System.Drawing.Size(172, 23)
        Me.cmdSync.TabIndex = 2
        Me.cmdSync.Text = "Upload To CapWiz"
        Me.cmdSync.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(516, 32)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(214, 22)
        Me.txtEmail.TabIndex = 3
        Me.txtEmail.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(336, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Send Notification Email To:"
        Me.Label1.Visible = False
        '
        'chkShowFiles
        '
        Me.chkShowFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowFiles.AutoSize = True
        Me.chkShowFiles.Location = New System.Drawing.Point(544, 538)
        Me.chkShowFiles.Name = "chkShowFiles"
        Me.chkShowFiles.Size = New System.Drawing.Size(191, 18)
        Me.chkShowFiles.TabIndex = 5
        Me.chkShowFiles.Text = "Show files sent to CapWiz"
        Me.chkShowFiles.UseVisualStyleBackColor = True
        Me.chkShowFiles.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Upload Profiles To CapWiz"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(746, 591)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ddMode)
        Me.TabPage1.Controls.Add(Me.cmdUpdateReps)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chkShowFiles)
        Me.TabPage1.Controls.Add(Me.dgProfiles)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdSelectProfiles)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.cmdSync)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(738, 564)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Profile Upload"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ddMode
        '
        Me.ddMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddMode.FormattingEnabled = True
        Me.ddMode.Items.AddRange(New Object() {"Update", "Subscribe", "Disable"})
        Me.ddMode.Location = New System.Drawing.Point(207, 32)
        Me.ddMode.Name = "ddMode"
        Me.ddMode.Size = New System.Drawing.Size(121, 22)
        Me.ddMode.TabIndex = 8
        '
        'cmdUpdateReps
        '
        Me.cmdUpdateReps.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdateReps.Location = New System.Drawing.Point(184, 535)
        Me.cmdUpdateReps.Name = "cmdUpdateReps"
        Me.cmdUpdateReps.Size = New System.Drawing.Size(265, 23)
        Me.cmdUpdateReps.TabIndex = 7
        Me.cmdUpdateReps.Text = "Update Profile District Data Only"
        Me.cmdUpdateReps.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(738, 564)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CapWiz Data"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lnkGetData
        '
        Me.lnkGetData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkGetData.AutoSize = True
        Me.lnkGetData.Location = New System.Drawing.Point(601, 4)
        Me.lnkGetData.Name = "lnkGetData"
        Me.lnkGetData.Size = New System.Drawing.Size(124, 14)
        Me.lnkGetData.TabIndex = 4
        Me.lnkGetData.TabStop = True
        Me.lnkGetData.Text = "Load CapWiz Data"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 36)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(732, 525)
        Me.TabControl2.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.dgCapWizProfiles)
        Me.TabPage3.Controls.Add(Me.tblUpdateCapWizProfiles)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(724, 498)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "CapWiz Users"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'tblUpdateCapWizProfiles
        '
        Me.tblUpdateCapWizProfiles.AutoSize = True
        Me.tblUpdateCapWizProfiles.ColumnCount = 2
        Me.tblUpdateCapWizProfiles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblUpdateCapWizProfiles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.lblDownloadParameters, 0, 0)
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.rdoDownloadAll, 0, 1)
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.pnlUpdateCapWizDates, 1, 2)
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.rdoDownloadDateRange, 1, 1)
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.chkIncludeActionsAndMessages, 0, 3)
        Me.tblUpdateCapWizProfiles.Controls.Add(Me.pnlUpdateCapWizUpdate, 0, 4)
        Me.tblUpdateCapWizProfiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tblUpdateCapWizProfiles.Location = New System.Drawing.Point(3, 396)
        Me.tblUpdateCapWizProfiles.Margin = New System.Windows.Forms.Padding(0)
        Me.tblUpdateCapWizProfiles.Name = "tblUpdateCapWizProfiles"
        Me.tblUpdateCapWizProfiles.RowCount = 5
        Me.tblUpdateCapWizProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblUpdateCapWizProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblUpdateCapWizProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblUpdateCapWizProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblUpdateCapWizProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblUpdateCapWizProfiles.Size = New System.Drawing.Size(718, 99)
        Me.tblUpdateCapWizProfiles.TabIndex = 8
        '
        'lblDownloadParameters
        '
        Me.lblDownloadParameters.AutoSize = True
        Me.tblUpdateCapWizProfiles.SetColumnSpan(Me.lblDownloadParameters, 2)
        Me.lblDownloadParameters.Location = New System.Drawing.Point(0, 2)
        Me.lblDownloadParameters.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblDownloadParameters.Name = "lblDownloadParameters"
        Me.lblDownloadParameters.Size = New System.Drawing.Size(147, 14)
        Me.lblDownloadParameters.TabIndex = 1
        Me.lblDownloadParameters.Text = "Download Parameters"
        '
        'rdoDownloadAll
        '
        Me.rdoDownloadAll.AutoSize = True
        Me.rdoDownloadAll.Location = New System.Drawing.Point(10, 16)
        Me.rdoDownloadAll.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.rdoDownloadAll.Name = "rdoDownloadAll"
        Me.rdoDownloadAll.Size = New System.Drawing.Size(39, 18)
        Me.rdoDownloadAll.TabIndex = 2
        Me.rdoDownloadAll.Text = "All"
        Me.rdoDownloadAll.UseVisualStyleBackColor = True
        '
        'pnlUpdateCapWizDates
        '
        Me.pnlUpdateCapWizDates.AutoSize = True
        Me.pnlUpdateCapWizDates.Controls.Add(Me.dteDownloadUpdatedMinDate)
        Me.pnlUpdateCapWizDates.Controls.Add(Me.lblDownloadRangeTo)
        Me.pnlUpdateCapWizDates.Controls.Add(Me.dteDownloadUpdatedMaxDate)
        Me.pnlUpdateCapWizDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUpdateCapWizDates.Location = New System.Drawing.Point(59, 34)
        Me.pnlUpdateCapWizDates.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlUpdateCapWizDates.Name = "pnlUpdateCapWizDates"
        Me.pnlUpdateCapWizDates.Size = New System.Drawing.Size(659, 22)
        Me.pnlUpdateCapWizDates.TabIndex = 7
        '
        'dteDownloadUpdatedMinDate
        '
        Me.dteDownloadUpdatedMinDate.CustomFormat = ""
        Me.dteDownloadUpdatedMinDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDownloadUpdatedMinDate.Location = New System.Drawing.Point(0, 0)
        Me.dteDownloadUpdatedMinDate.Margin = New System.Windows.Forms.Padding(0)
        Me.dteDownloadUpdatedMinDate.Name = "dteDownloadUpdatedMinDate"
        Me.dteDownloadUpdatedMinDate.Size = New System.Drawing.Size(111, 22)
        Me.dteDownloadUpdatedMinDate.TabIndex = 2
        '
        'lblDownloadRangeTo
        '
        Me.lblDownloadRangeTo.AutoSize = True
        Me.lblDownloadRangeTo.Location = New System.Drawing.Point(117, 3)
        Me.lblDownloadRangeTo.Margin = New System.Windows.Forms.Padding(6, 3, 6, 0)
        Me.lblDownloadRangeTo.Name = "lblDownloadRangeTo"
        Me.lblDownloadRangeTo.Size = New System.Drawing.Size(20, 14)
        Me.lblDownloadRangeTo.TabIndex = 4
        Me.lblDownloadRangeTo.Text = "to"
        '
        'dteDownloadUpdatedMaxDate
        '
        Me.dteDownloadUpdatedMaxDate.CustomFormat = ""
        Me.dteDownloadUpdatedMaxDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDownloadUpdatedMaxDate.Location = New System.Drawing.Point(143, 0)
        Me.dteDownloadUpdatedMaxDate.Margin = New System.Windows.Forms.Padding(0)
        Me.dteDownloadUpdatedMaxDate.Name = "dteDownloadUpdatedMaxDate"
        Me.dteDownloadUpdatedMaxDate.Size = New System.Drawing.Size(111, 22)
        Me.dteDownloadUpdatedMaxDate.TabIndex = 3
        '
        'rdoDownloadDateRange
        '
        Me.rdoDownloadDateRange.AutoSize = True
        Me.rdoDownloadDateRange.Location = New System.Drawing.Point(59, 16)
        Me.rdoDownloadDateRange.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoDownloadDateRange.Name = "rdoDownloadDateRange"
        Me.rdoDownloadDateRange.Size = New System.Drawing.Size(139, 18)
        Me.rdoDownloadDateRange.TabIndex = 3
        Me.rdoDownloadDateRange.Text = "Updated Between"
        Me.rdoDownloadDateRange.UseVisualStyleBackColor = True
        '
        'chkIncludeActionsAndMessages
        '
        Me.chkIncludeActionsAndMessages.AutoSize = True
        Me.tblUpdateCapWizProfiles.SetColumnSpan(Me.chkIncludeActionsAndMessages, 2)
        Me.chkIncludeActionsAndMessages.Location = New System.Drawing.Point(2, 57)
        Me.chkIncludeActionsAndMessages.Margin = New System.Windows.Forms.Padding(2, 1, 0, 0)
        Me.chkIncludeActionsAndMessages.Name = "chkIncludeActionsAndMessages"
        Me.chkIncludeActionsAndMessages.Size = New System.Drawing.Size(268, 18)
        Me.chkIncludeActionsAndMessages.TabIndex = 3
        Me.chkIncludeActionsAndMessages.Text = "Include CapWiz Actions and Messages"
        Me.chkIncludeActionsAndMessages.UseVisualStyleBackColor = True
        '
        'pnlUpdateCapWizUpdate
        '
        Me.pnlUpdateCapWizUpdate.AutoSize = True
        Me.tblUpdateCapWizProfiles.SetColumnSpan(Me.pnlUpdateCapWizUpdate, 2)
        Me.pnlUpdateCapWizUpdate.Controls.Add(Me.cmdUpdateCapWizProfiles)
        Me.pnlUpdateCapWizUpdate.Controls.Add(Me.lblUpdateCapWizProfiles)
        Me.pnlUpdateCapWizUpdate.Location = New System.Drawing.Point(0, 76)
        Me.pnlUpdateCapWizUpdate.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.pnlUpdateCapWizUpdate.Name = "pnlUpdateCapWizUpdate"
        Me.pnlUpdateCapWizUpdate.Size = New System.Drawing.Size(164, 23)
        Me.pnlUpdateCapWizUpdate.TabIndex = 9
        '
        'dgCapWizProfiles
        '
        Me.dgCapWizProfiles.DataMember = "CapWiz_Profiles"
        Me.dgCapWizProfiles.DataRowTemplate = Me.dataRowTemplate2
        Me.dgCapWizProfiles.DataSource = Me.DsCapWiz_Profiles1
        Me.dgCapWizProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizProfiles.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgCapWizProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgCapWizProfiles.Location = New System.Drawing.Point(3, 3)
        Me.dgCapWizProfiles.Name = "dgCapWizProfiles"
        Me.dgCapWizProfiles.ReadOnly = True
        Me.dgCapWizProfiles.Size = New System.Drawing.Size(718, 393)
        Me.dgCapWizProfiles.TabIndex = 0
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 0
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 1
        '
        'colcapwiz_id
        '
        Me.colcapwiz_id.Title = "capwiz_id"
        Me.colcapwiz_id.VisibleIndex = 2
        '
        'colsubscription_status
        '
        Me.colsubscription_status.Title = "subscription_status"
        Me.colsubscription_status.VisibleIndex = 3
        '
        'colfederal_district
        '
        Me.colfederal_district.Title = "federal_district"
        Me.colfederal_district.VisibleIndex = 4
        '
        'colstate_district_upper
        '
        Me.colstate_district_upper.Title = "state_district_upper"
        Me.colstate_district_upper.VisibleIndex = 5
        '
        'colstate_district_lower
        '
        Me.colstate_district_lower.Title = "state_district_lower"
        Me.colstate_district_lower.VisibleIndex = 6
        '
        'collast_update
        '
        Me.collast_update.Title = "last_update"
        Me.collast_update.VisibleIndex = 7
        '
        'cmdUpdateCapWizProfiles
        '
        Me.cmdUpdateCapWizProfiles.Location = New System.Drawing.Point(0, 0)
        Me.cmdUpdateCapWizProfiles.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdUpdateCapWizProfiles.Name = "cmdUpdateCapWizProfiles"
        Me.cmdUpdateCapWizProfiles.Size = New System.Drawing.Size(162, 23)
        Me.cmdUpdateCapWizProfiles.TabIndex = 1
        Me.cmdUpdateCapWizProfiles.Text = "Download CapWiz Data"
        Me.cmdUpdateCapWizProfiles.UseVisualStyleBackColor = True
        '
        'lblUpdateCapWizProfiles
        '
        Me.lblUpdateCapWizProfiles.AutoSize = True
        Me.lblUpdateCapWizProfiles.Location = New System.Drawing.Point(164, 0)
        Me.lblUpdateCapWizProfiles.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lblUpdateCapWizProfiles.MaximumSize = New System.Drawing.Size(570, 100)
        Me.lblUpdateCapWizProfiles.Name = "lblUpdateCapWizProfiles"
        Me.lblUpdateCapWizProfiles.Size = New System.Drawing.Size(0, 14)
        Me.lblUpdateCapWizProfiles.TabIndex = 2
        Me.lblUpdateCapWizProfiles.Text = ""
        Me.lblUpdateCapWizProfiles.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgCapWizOfficials)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(724, 492)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "CapWiz Officials"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgCapWizOfficials
        '
        Me.dgCapWizOfficials.DataMember = "CapWiz_ProfileReps"
        Me.dgCapWizOfficials.DataRowTemplate = Me.dataRowTemplate3
        Me.dgCapWizOfficials.DataSource = Me.DsCapWiz_ProfileReps1
        Me.dgCapWizOfficials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizOfficials.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgCapWizOfficials.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgCapWizOfficials.Location = New System.Drawing.Point(3, 3)
        Me.dgCapWizOfficials.Name = "dgCapWizOfficials"
        Me.dgCapWizOfficials.ReadOnly = True
        Me.dgCapWizOfficials.Size = New System.Drawing.Size(718, 486)
        Me.dgCapWizOfficials.TabIndex = 0
        '
        'colID1
        '
        Me.colID1.Title = "ID"
        Me.colID1.VisibleIndex = 0
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 1
        '
        'colcapwiz_id1
        '
        Me.colcapwiz_id1.Title = "capwiz_id"
        Me.colcapwiz_id1.VisibleIndex = 2
        '
        'coltitle
        '
        Me.coltitle.Title = "title"
        Me.coltitle.VisibleIndex = 3
        '
        'colfirst_name
        '
        Me.colfirst_name.Title = "first_name"
        Me.colfirst_name.VisibleIndex = 4
        '
        'collast_name
        '
        Me.collast_name.Title = "last_name"
        Me.collast_name.VisibleIndex = 5
        '
        'colparty
        '
        Me.colparty.Title = "party"
        Me.colparty.VisibleIndex = 6
        '
        'coloffice
        '
        Me.coloffice.Title = "office"
        Me.coloffice.VisibleIndex = 7
        '
        'coldistrict
        '
        Me.coldistrict.Title = "district"
        Me.coldistrict.VisibleIndex = 8
        '
        'colurl
        '
        Me.colurl.Title = "url"
        Me.colurl.VisibleIndex = 9
        '
        'colfull_description
        '
        Me.colfull_description.Title = "full_description"
        Me.colfull_description.VisibleIndex = 10
        '
        'colseat_id
        '
        Me.colseat_id.Title = "seat_id"
        Me.colseat_id.VisibleIndex = 11
        '
        'colRepType
        '
        Me.colRepType.Title = "RepType"
        Me.colRepType.VisibleIndex = 12
        '
        'DsCapWiz_ProfileReps1
        '
        Me.DsCapWiz_ProfileReps1.DataSetName = "dsCapWiz_ProfileReps"
        Me.DsCapWiz_ProfileReps1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgCapWizActions)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(724, 492)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "CapWiz Actions"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgCapWizActions
        '
        Me.dgCapWizActions.DataMember = "CapWiz_ProfileActions"
        Me.dgCapWizActions.DataRowTemplate = Me.dataRowTemplate4
        Me.dgCapWizActions.DataSource = Me.DsCapWizProfileActions1
        Me.dgCapWizActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizActions.FixedHeaderRows.Add(Me.GroupByRow4)
        Me.dgCapWizActions.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgCapWizActions.Location = New System.Drawing.Point(0, 0)
        Me.dgCapWizActions.Name = "dgCapWizActions"
        Me.dgCapWizActions.ReadOnly = True
        Me.dgCapWizActions.Size = New System.Drawing.Size(724, 492)
        Me.dgCapWizActions.TabIndex = 0
        '
        'colID2
        '
        Me.colID2.Title = "ID"
        Me.colID2.VisibleIndex = 0
        '
        'colProfileID2
        '
        Me.colProfileID2.Title = "ProfileID"
        Me.colProfileID2.VisibleIndex = 1
        '
        'colcapwiz_id2
        '
        Me.colcapwiz_id2.Title = "capwiz_id"
        Me.colcapwiz_id2.VisibleIndex = 2
        '
        'colaction_date
        '
        Me.colaction_date.Title = "action_date"
        Me.colaction_date.VisibleIndex = 3
        '
        'colrecipient_full
        '
        Me.colrecipient_full.Title = "recipient_full"
        Me.colrecipient_full.VisibleIndex = 4
        '
        'colalert
        '
        Me.colalert.Title = "alert"
        Me.colalert.VisibleIndex = 5
        '
        'colsubject
        '
        Me.colsubject.Title = "subject"
        Me.colsubject.VisibleIndex = 6
        '
        'colintended_delivery_method
        '
        Me.colintended_delivery_method.Title = "intended_delivery_method"
        Me.colintended_delivery_method.VisibleIndex = 7
        '
        'colactual_delivery_method
        '
        Me.colactual_delivery_method.Title = "actual_delivery_method"
        Me.colactual_delivery_method.VisibleIndex = 8
        '
        'coldelivery_status
        '
        Me.coldelivery_status.Title = "delivery_status"
        Me.coldelivery_status.VisibleIndex = 9
        '
        'colalert_id
        '
        Me.colalert_id.Title = "alert_id"
        Me.colalert_id.VisibleIndex = 10
        '
        'colmessage_id
        '
        Me.colmessage_id.Title = "message_id"
        Me.colmessage_id.VisibleIndex = 11
        '
        'DsCapWizProfileActions1
        '
        Me.DsCapWizProfileActions1.DataSetName = "dsCapWizProfileActions"
        Me.DsCapWizProfileActions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow4
        '
        Me.GroupByRow4.BackColor = System.Drawing.SystemColors.Control
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgCapWizMessages)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(724, 492)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "CapWiz Messages"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgCapWizMessages
        '
        Me.dgCapWizMessages.DataMember = "CapWiz_ProfileMessages"
        Me.dgCapWizMessages.DataRowTemplate = Me.dataRowTemplate5
        Me.dgCapWizMessages.DataSource = Me.DsCapWizProfileMessages1
        Me.dgCapWizMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizMessages.FixedHeaderRows.Add(Me.GroupByRow5)
        Me.dgCapWizMessages.FixedHeaderRows.Add(Me.ColumnManagerRow5)
        Me.dgCapWizMessages.Location = New System.Drawing.Point(0, 0)
        Me.dgCapWizMessages.Name = "dgCapWizMessages"
        Me.dgCapWizMessages.ReadOnly = True
        Me.dgCapWizMessages.Size = New System.Drawing.Size(724, 492)
        Me.dgCapWizMessages.TabIndex = 0
        '
        'colID3
        '
        Me.colID3.Title = "ID"
        Me.colID3.VisibleIndex = 0
        '
        'colProfileID3
        '
        Me.colProfileID3.Title = "ProfileID"
        Me.colProfileID3.VisibleIndex = 1
        '
        'coldate_sent
        '
        Me.coldate_sent.Title = "date_sent"
        Me.coldate_sent.VisibleIndex = 2
        '
        'colsubject1
        '
        Me.colsubject1.Title = "subject"
        Me.colsubject1.VisibleIndex = 3
        '
        'coldelivery_status1
        '
        Me.coldelivery_status1.Title = "delivery_status"
        Me.coldelivery_status1.VisibleIndex = 4
        '
        'colmessage_id1
        '
        Me.colmessage_id1.Title = "message_id"
        Me.colmessage_id1.VisibleIndex = 5
        '
        'DsCapWizProfileMessages1
        '
        Me.DsCapWizProfileMessages1.DataSetName = "dsCapWizProfileMessages"
        Me.DsCapWizProfileMessages1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow5
        '
        Me.GroupByRow5.BackColor = System.Drawing.SystemColors.Control
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CapWiz Data"
        '
        'lnkCapWizHome
        '
        Me.lnkCapWizHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCapWizHome.AutoSize = True
        Me.lnkCapWizHome.Location = New System.Drawing.Point(520, 7)
        Me.lnkCapWizHome.Name = "lnkCapWizHome"
        Me.lnkCapWizHome.Size = New System.Drawing.Size(114, 18)
        Me.lnkCapWizHome.TabIndex = 12
        Me.lnkCapWizHome.TabStop = True
        Me.lnkCapWizHome.Text = "CapWiz Home"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "CapWiz Management"
        '
        'lnkCapWizAdmin
        '
        Me.lnkCapWizAdmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCapWizAdmin.AutoSize = True
        Me.lnkCapWizAdmin.Location = New System.Drawing.Point(631, 7)
        Me.lnkCapWizAdmin.Name = "lnkCapWizAdmin"
        Me.lnkCapWizAdmin.Size = New System.Drawing.Size(115, 18)
        Me.lnkCapWizAdmin.TabIndex = 14
        Me.lnkCapWizAdmin.TabStop = True
        Me.lnkCapWizAdmin.Text = "CapWiz Admin"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lnkCapWizAdmin)
        Me.Panel1.Controls.Add(Me.lnkCapWizHome)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(746, 32)
        Me.Panel1.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lnkGetData)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(732, 33)
        Me.Panel2.TabIndex = 5
        '
        'frmCapWizData
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(746, 623)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCapWizData"
        Me.Text = "CapWiz Management"
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCapWiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tblUpdateCapWizProfiles.ResumeLayout(False)
        Me.tblUpdateCapWizProfiles.PerformLayout()
        Me.pnlUpdateCapWizDates.ResumeLayout(False)
        Me.pnlUpdateCapWizDates.PerformLayout()
        Me.pnlUpdateCapWizUpdate.ResumeLayout(False)
        Me.pnlUpdateCapWizUpdate.PerformLayout()
        CType(Me.dgCapWizProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCapWiz_Profiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgCapWizOfficials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCapWiz_ProfileReps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgCapWizActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCapWizProfileActions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgCapWizMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCapWizProfileMessages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
