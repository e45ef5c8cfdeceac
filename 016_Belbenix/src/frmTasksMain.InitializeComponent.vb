' Designer code for frmTasksMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. InitializeComponentTaskRecord: the task record's adapter
' update, user lists and data bindings that the code relies on.
Partial Class frmTasksMain

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.txtTaskID = New System.Windows.Forms.TextBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.DsUsers1 = New Belbenix.dsUsers()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkIsPublic = New System.Windows.Forms.CheckBox()
        Me.txtProjectID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddTaskType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddPriority = New System.Windows.Forms.ComboBox()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblDateDue = New System.Windows.Forms.Label()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.chkMustConfirm = New System.Windows.Forms.CheckBox()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList4 = New Belbenix.dsUserPickList()
        Me.DsUserPickList2 = New Belbenix.dsUserPickList()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.DsUserPickList3 = New Belbenix.dsUserPickList()
        Me.DsTasks1 = New Belbenix.dsTasks()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddAssignedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList5 = New Belbenix.dsUserPickList()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.daTasks = New System.Data.SqlClient.SqlDataAdapter()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBudget = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.ddHours = New System.Windows.Forms.ComboBox()
        Me.ddHoursProjected = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lnkProfileID = New System.Windows.Forms.LinkLabel()
        Me.chkCloseAfterSave = New System.Windows.Forms.CheckBox()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lnkURL = New System.Windows.Forms.LinkLabel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgTasksUserTime = New Xceed.Grid.GridControl()
        Me.DsTasksUserTime1 = New Belbenix.dsTasksUserTime()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dteEstimatedStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteOriginalDateDue = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDaysDueFromParentTaskClosed = New System.Windows.Forms.TextBox()
        Me.chkMilestone = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddParentTask = New System.Windows.Forms.ComboBox()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dteInitialRequest = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dteFirstResponse = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lnkFirstResponse = New System.Windows.Forms.LinkLabel()
        Me.lnkInitialRequest = New System.Windows.Forms.LinkLabel()
        Me.chkAddClosedTaskSurvey = New System.Windows.Forms.CheckBox()
        Me.gbClosedTaskSurvey = New System.Windows.Forms.GroupBox()
        Me.txtClosedSurveyResponse = New System.Windows.Forms.TextBox()
        Me.dtClosedSurveyResponseDate = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ddSalesOpportunity = New System.Windows.Forms.ComboBox()
        Me.lnkOpenFile = New System.Windows.Forms.LinkLabel()
        Me.chkPhoneCall = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.chkFirstTimeResolution = New System.Windows.Forms.CheckBox()
        Me.chkDidNotRespond = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoHowTo = New System.Windows.Forms.RadioButton()
        Me.rdoError = New System.Windows.Forms.RadioButton()
        Me.rdoTechnical = New System.Windows.Forms.RadioButton()
        Me.ddProfileContact = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkFYIOnly = New System.Windows.Forms.CheckBox()
        Me.txtLevelOfEffort = New System.Windows.Forms.TextBox()
        Me.txtSeverity = New System.Windows.Forms.TextBox()
        Me.txtImpact = New System.Windows.Forms.TextBox()
        Me.lnkAddWebContentDocument = New System.Windows.Forms.LinkLabel()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtExternalNotes = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkCreateContact = New System.Windows.Forms.CheckBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkStarted = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteDateClosed = New System.Windows.Forms.DateTimePicker()
        Me.chkReminder = New System.Windows.Forms.CheckBox()
        Me.ddClosedBy = New System.Windows.Forms.ComboBox()
        Me.dteDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.chkConfirmed = New System.Windows.Forms.CheckBox()
        Me.ddStartedBy = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dteDateConfirmed = New System.Windows.Forms.DateTimePicker()
        Me.dteReminderDate = New System.Windows.Forms.DateTimePicker()
        Me.ddConfirmedBy = New System.Windows.Forms.ComboBox()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgContacts = New Xceed.Grid.GridControl()
        Me.DsContactsAndProfiles1 = New Belbenix.dsContactsAndProfiles()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daUsers.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUserPickList.TableMappings.Add("Table", "Users")
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.daTasks.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.txtTaskID.Name = "txtTaskID"
        pnlLayout.Controls.Add(Me.txtTaskID)
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        pnlLayout.Controls.Add(Me.ddProfileNavigator)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.chkIsPublic.Name = "chkIsPublic"
        pnlLayout.Controls.Add(Me.chkIsPublic)
        Me.txtProjectID.Name = "txtProjectID"
        pnlLayout.Controls.Add(Me.txtProjectID)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.ddTaskType.Name = "ddTaskType"
        pnlLayout.Controls.Add(Me.ddTaskType)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtNotes.Name = "txtNotes"
        pnlLayout.Controls.Add(Me.txtNotes)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.ddPriority.Name = "ddPriority"
        pnlLayout.Controls.Add(Me.ddPriority)
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.lblUser.Name = "lblUser"
        pnlLayout.Controls.Add(Me.lblUser)
        Me.lblDateDue.Name = "lblDateDue"
        pnlLayout.Controls.Add(Me.lblDateDue)
        Me.lblDescr.Name = "lblDescr"
        pnlLayout.Controls.Add(Me.lblDescr)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.dteDateDue.Name = "dteDateDue"
        pnlLayout.Controls.Add(Me.dteDateDue)
        Me.ddUser.Name = "ddUser"
        pnlLayout.Controls.Add(Me.ddUser)
        Me.chkMustConfirm.Name = "chkMustConfirm"
        pnlLayout.Controls.Add(Me.chkMustConfirm)
        Me.cmdNone.Name = "cmdNone"
        pnlLayout.Controls.Add(Me.cmdNone)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.ddAssignedBy.Name = "ddAssignedBy"
        pnlLayout.Controls.Add(Me.ddAssignedBy)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.LinkLabel1.Name = "LinkLabel1"
        pnlLayout.Controls.Add(Me.LinkLabel1)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtBudget.Name = "txtBudget"
        pnlLayout.Controls.Add(Me.txtBudget)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.txtActual.Name = "txtActual"
        pnlLayout.Controls.Add(Me.txtActual)
        Me.ddHours.Name = "ddHours"
        pnlLayout.Controls.Add(Me.ddHours)
        Me.ddHoursProjected.Name = "ddHoursProjected"
        pnlLayout.Controls.Add(Me.ddHoursProjected)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.lnkProfileID.Name = "lnkProfileID"
        pnlLayout.Controls.Add(Me.lnkProfileID)
        Me.chkCloseAfterSave.Name = "chkCloseAfterSave"
        pnlLayout.Controls.Add(Me.chkCloseAfterSave)
        Me.txtURL.Name = "txtURL"
        pnlLayout.Controls.Add(Me.txtURL)
        Me.lnkURL.Name = "lnkURL"
        pnlLayout.Controls.Add(Me.lnkURL)
        Me.dgTasksUserTime.Name = "dgTasksUserTime"
        ' the task's time entries GetTasksUserTime fills, as the code fills them and reads the grid's rows
        Me.dgTasksUserTime.DataSource = Me.DsTasksUserTime1
        Me.dgTasksUserTime.DataMember = "TasksUserTime"
        pnlLayout.Controls.Add(Me.dgTasksUserTime)
        Me.dteEstimatedStartDate.Name = "dteEstimatedStartDate"
        pnlLayout.Controls.Add(Me.dteEstimatedStartDate)
        Me.dteOriginalDateDue.Name = "dteOriginalDateDue"
        pnlLayout.Controls.Add(Me.dteOriginalDateDue)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.txtDaysDueFromParentTaskClosed.Name = "txtDaysDueFromParentTaskClosed"
        pnlLayout.Controls.Add(Me.txtDaysDueFromParentTaskClosed)
        Me.chkMilestone.Name = "chkMilestone"
        pnlLayout.Controls.Add(Me.chkMilestone)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.ddParentTask.Name = "ddParentTask"
        pnlLayout.Controls.Add(Me.ddParentTask)
        Me.ddProject.Name = "ddProject"
        pnlLayout.Controls.Add(Me.ddProject)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.dteInitialRequest.Name = "dteInitialRequest"
        pnlLayout.Controls.Add(Me.dteInitialRequest)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.dteFirstResponse.Name = "dteFirstResponse"
        pnlLayout.Controls.Add(Me.dteFirstResponse)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.lnkFirstResponse.Name = "lnkFirstResponse"
        pnlLayout.Controls.Add(Me.lnkFirstResponse)
        Me.lnkInitialRequest.Name = "lnkInitialRequest"
        pnlLayout.Controls.Add(Me.lnkInitialRequest)
        Me.chkAddClosedTaskSurvey.Name = "chkAddClosedTaskSurvey"
        pnlLayout.Controls.Add(Me.chkAddClosedTaskSurvey)
        Me.gbClosedTaskSurvey.Name = "gbClosedTaskSurvey"
        pnlLayout.Controls.Add(Me.gbClosedTaskSurvey)
        Me.txtClosedSurveyResponse.Name = "txtClosedSurveyResponse"
        pnlLayout.Controls.Add(Me.txtClosedSurveyResponse)
        Me.dtClosedSurveyResponseDate.Name = "dtClosedSurveyResponseDate"
        pnlLayout.Controls.Add(Me.dtClosedSurveyResponseDate)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.ddSalesOpportunity.Name = "ddSalesOpportunity"
        pnlLayout.Controls.Add(Me.ddSalesOpportunity)
        Me.lnkOpenFile.Name = "lnkOpenFile"
        pnlLayout.Controls.Add(Me.lnkOpenFile)
        Me.chkPhoneCall.Name = "chkPhoneCall"
        pnlLayout.Controls.Add(Me.chkPhoneCall)
        Me.chkFirstTimeResolution.Name = "chkFirstTimeResolution"
        pnlLayout.Controls.Add(Me.chkFirstTimeResolution)
        Me.chkDidNotRespond.Name = "chkDidNotRespond"
        pnlLayout.Controls.Add(Me.chkDidNotRespond)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.rdoHowTo.Name = "rdoHowTo"
        pnlLayout.Controls.Add(Me.rdoHowTo)
        Me.rdoError.Name = "rdoError"
        pnlLayout.Controls.Add(Me.rdoError)
        Me.rdoTechnical.Name = "rdoTechnical"
        pnlLayout.Controls.Add(Me.rdoTechnical)
        Me.ddProfileContact.Name = "ddProfileContact"
        pnlLayout.Controls.Add(Me.ddProfileContact)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.chkFYIOnly.Name = "chkFYIOnly"
        pnlLayout.Controls.Add(Me.chkFYIOnly)
        Me.txtLevelOfEffort.Name = "txtLevelOfEffort"
        pnlLayout.Controls.Add(Me.txtLevelOfEffort)
        Me.txtSeverity.Name = "txtSeverity"
        pnlLayout.Controls.Add(Me.txtSeverity)
        Me.txtImpact.Name = "txtImpact"
        pnlLayout.Controls.Add(Me.txtImpact)
        Me.lnkAddWebContentDocument.Name = "lnkAddWebContentDocument"
        pnlLayout.Controls.Add(Me.lnkAddWebContentDocument)
        Me.chkGlobal.Name = "chkGlobal"
        pnlLayout.Controls.Add(Me.chkGlobal)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.txtExternalNotes.Name = "txtExternalNotes"
        pnlLayout.Controls.Add(Me.txtExternalNotes)
        Me.SplitContainer1.Name = "SplitContainer1"
        pnlLayout.Controls.Add(Me.SplitContainer1)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.chkCreateContact.Name = "chkCreateContact"
        pnlLayout.Controls.Add(Me.chkCreateContact)
        Me.txtEmail.Name = "txtEmail"
        pnlLayout.Controls.Add(Me.txtEmail)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.chkStarted.Name = "chkStarted"
        pnlLayout.Controls.Add(Me.chkStarted)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.chkClosed.Name = "chkClosed"
        pnlLayout.Controls.Add(Me.chkClosed)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.dteDateClosed.Name = "dteDateClosed"
        pnlLayout.Controls.Add(Me.dteDateClosed)
        Me.chkReminder.Name = "chkReminder"
        pnlLayout.Controls.Add(Me.chkReminder)
        Me.ddClosedBy.Name = "ddClosedBy"
        pnlLayout.Controls.Add(Me.ddClosedBy)
        Me.dteDateStarted.Name = "dteDateStarted"
        pnlLayout.Controls.Add(Me.dteDateStarted)
        Me.chkConfirmed.Name = "chkConfirmed"
        pnlLayout.Controls.Add(Me.chkConfirmed)
        Me.ddStartedBy.Name = "ddStartedBy"
        pnlLayout.Controls.Add(Me.ddStartedBy)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.dteDateConfirmed.Name = "dteDateConfirmed"
        pnlLayout.Controls.Add(Me.dteDateConfirmed)
        Me.dteReminderDate.Name = "dteReminderDate"
        pnlLayout.Controls.Add(Me.dteReminderDate)
        Me.ddConfirmedBy.Name = "ddConfirmedBy"
        pnlLayout.Controls.Add(Me.ddConfirmedBy)
        Me.lblReminderDate.Name = "lblReminderDate"
        pnlLayout.Controls.Add(Me.lblReminderDate)
        Me.dgContacts.Name = "dgContacts"
        ' the task's contacts GetContacts fills, as the code fills them and reads the grid's rows
        Me.dgContacts.DataSource = Me.DsContactsAndProfiles1
        Me.dgContacts.DataMember = "Profile"
        pnlLayout.Controls.Add(Me.dgContacts)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmTasksMain"
        Me.InitializeComponentTaskRecord()
    End Sub

    ''' <summary>
    ''' What the lost designer code set up for the task record: daTasks' UpdateCommand (UpdateTaskTable saves the edited
    ''' rows with daTasks.Update; rows are only modified here: new tasks come from frmTasksInsert, deletes go through
    ''' IG_Task), the user pick lists behind the five user combos (GetUsers fills DsUserPickList1-5) and the edit
    ''' controls' bindings to DsTasks1's Tasks table, which the form navigates with BindingContext(DsTasks1, "Tasks").
    ''' Date pickers are bound through BindDatePicker. The code fills txtProfileName itself.
    ''' </summary>
    Private Sub InitializeComponentTaskRecord()
        Me.SqlUpdateCommand1.CommandText = "UPDATE Tasks SET ProfileID = @ProfileID, DateStarted = @DateStarted, DateChanged = @DateChanged, ChangedBy = @ChangedBy, DateDue = @DateDue, Closed = @Closed, DateClosed = @DateClosed, ClosedBy = @ClosedBy, UserNum = @UserNum, Descr = @Descr, Priority = @Priority, MustConfirm = @MustConfirm, Confirmed = @Confirmed, ConfirmedDate = @ConfirmedDate, ConfirmedBy = @ConfirmedBy, TaskType = @TaskType, DateCreated = @DateCreated, ReminderFlag = @ReminderFlag, Reminder = @Reminder, Started = @Started, StartedBy = @StartedBy, GlobalTask = @GlobalTask, ContactID = @ContactID, Notes = @Notes, ProjectID = @ProjectID, Hours = @Hours, IsPublic = @IsPublic, AssignedBy = @AssignedBy, DateAssigned = @DateAssigned, HoursProjected = @HoursProjected, NotifyWhenComplete = @NotifyWhenComplete, Budget = @Budget, Actual = @Actual, CreateContactOnClose = @CreateContactOnClose, PublicNotes = @PublicNotes, URL = @URL, ParentTaskID = @ParentTaskID, OriginalDateDue = @OriginalDateDue, EstimatedStartDate = @EstimatedStartDate, DaysDueFromParentTaskClosed = @DaysDueFromParentTaskClosed, Milestone = @Milestone, FirstResponse = @FirstResponse, InitialRequest = @InitialRequest, TaskIsError = @TaskIsError, PhoneCall = @PhoneCall, DidNotRespond = @DidNotRespond, FirstTimeResolution = @FirstTimeResolution, HowTo = @HowTo, Technical = @Technical, ContactProfileID = @ContactProfileID, PercentComplete = @PercentComplete, ClosedSurveyResponse = @ClosedSurveyResponse, ClosedSurveyResponseDate = @ClosedSurveyResponseDate, SalesID = @SalesID, Impact = @Impact, Severity = @Severity, LevelOfEffort = @LevelOfEffort, FYIOnly = @FYIOnly, Magnitude = @Magnitude, [Release] = @Release, NoAction = @NoAction, RelatedTaskID = @RelatedTaskID, Custom1 = @Custom1, Custom2 = @Custom2, Custom3 = @Custom3, Custom4 = @Custom4, Custom5 = @Custom5, UserName = @UserName WHERE (TaskId = @Original_TaskId)"
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@DateStarted", System.Data.SqlDbType.DateTime, 8, "DateStarted"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 2147483647, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateDue", System.Data.SqlDbType.DateTime, 8, "DateDue"), New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"), New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"), New System.Data.SqlClient.SqlParameter("@ClosedBy", System.Data.SqlDbType.Int, 4, "ClosedBy"), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@Priority", System.Data.SqlDbType.NVarChar, 2147483647, "Priority"), New System.Data.SqlClient.SqlParameter("@MustConfirm", System.Data.SqlDbType.Bit, 1, "MustConfirm"), New System.Data.SqlClient.SqlParameter("@Confirmed", System.Data.SqlDbType.Bit, 1, "Confirmed"), New System.Data.SqlClient.SqlParameter("@ConfirmedDate", System.Data.SqlDbType.DateTime, 8, "ConfirmedDate"), New System.Data.SqlClient.SqlParameter("@ConfirmedBy", System.Data.SqlDbType.Int, 4, "ConfirmedBy"), New System.Data.SqlClient.SqlParameter("@TaskType", System.Data.SqlDbType.NVarChar, 2147483647, "TaskType"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@ReminderFlag", System.Data.SqlDbType.Bit, 1, "ReminderFlag"), New System.Data.SqlClient.SqlParameter("@Reminder", System.Data.SqlDbType.DateTime, 8, "Reminder"), New System.Data.SqlClient.SqlParameter("@Started", System.Data.SqlDbType.Bit, 1, "Started"), New System.Data.SqlClient.SqlParameter("@StartedBy", System.Data.SqlDbType.Int, 4, "StartedBy"), New System.Data.SqlClient.SqlParameter("@GlobalTask", System.Data.SqlDbType.Int, 4, "GlobalTask"), New System.Data.SqlClient.SqlParameter("@ContactID", System.Data.SqlDbType.Int, 4, "ContactID"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 2147483647, "Notes"), New System.Data.SqlClient.SqlParameter("@ProjectID", System.Data.SqlDbType.Int, 4, "ProjectID"), New System.Data.SqlClient.SqlParameter("@Hours", System.Data.SqlDbType.Float, 8, "Hours"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@AssignedBy", System.Data.SqlDbType.Int, 4, "AssignedBy"), New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"), New System.Data.SqlClient.SqlParameter("@HoursProjected", System.Data.SqlDbType.Float, 8, "HoursProjected"), New System.Data.SqlClient.SqlParameter("@NotifyWhenComplete", System.Data.SqlDbType.NVarChar, 2147483647, "NotifyWhenComplete"), New System.Data.SqlClient.SqlParameter("@Budget", System.Data.SqlDbType.Float, 8, "Budget"), New System.Data.SqlClient.SqlParameter("@Actual", System.Data.SqlDbType.Float, 8, "Actual"), New System.Data.SqlClient.SqlParameter("@CreateContactOnClose", System.Data.SqlDbType.Bit, 1, "CreateContactOnClose"), New System.Data.SqlClient.SqlParameter("@PublicNotes", System.Data.SqlDbType.NVarChar, 2147483647, "PublicNotes"), New System.Data.SqlClient.SqlParameter("@URL", System.Data.SqlDbType.NVarChar, 2147483647, "URL"), New System.Data.SqlClient.SqlParameter("@ParentTaskID", System.Data.SqlDbType.Int, 4, "ParentTaskID"), New System.Data.SqlClient.SqlParameter("@OriginalDateDue", System.Data.SqlDbType.DateTime, 8, "OriginalDateDue"), New System.Data.SqlClient.SqlParameter("@EstimatedStartDate", System.Data.SqlDbType.DateTime, 8, "EstimatedStartDate"), New System.Data.SqlClient.SqlParameter("@DaysDueFromParentTaskClosed", System.Data.SqlDbType.Int, 4, "DaysDueFromParentTaskClosed"), New System.Data.SqlClient.SqlParameter("@Milestone", System.Data.SqlDbType.Bit, 1, "Milestone"), New System.Data.SqlClient.SqlParameter("@FirstResponse", System.Data.SqlDbType.DateTime, 8, "FirstResponse"), New System.Data.SqlClient.SqlParameter("@InitialRequest", System.Data.SqlDbType.DateTime, 8, "InitialRequest"), New System.Data.SqlClient.SqlParameter("@TaskIsError", System.Data.SqlDbType.Bit, 1, "TaskIsError"), New System.Data.SqlClient.SqlParameter("@PhoneCall", System.Data.SqlDbType.Bit, 1, "PhoneCall"), New System.Data.SqlClient.SqlParameter("@DidNotRespond", System.Data.SqlDbType.Bit, 1, "DidNotRespond"), New System.Data.SqlClient.SqlParameter("@FirstTimeResolution", System.Data.SqlDbType.Bit, 1, "FirstTimeResolution"), New System.Data.SqlClient.SqlParameter("@HowTo", System.Data.SqlDbType.Bit, 1, "HowTo"), New System.Data.SqlClient.SqlParameter("@Technical", System.Data.SqlDbType.Bit, 1, "Technical"), New System.Data.SqlClient.SqlParameter("@ContactProfileID", System.Data.SqlDbType.Int, 4, "ContactProfileID"), New System.Data.SqlClient.SqlParameter("@PercentComplete", System.Data.SqlDbType.Int, 4, "PercentComplete"), New System.Data.SqlClient.SqlParameter("@ClosedSurveyResponse", System.Data.SqlDbType.Int, 4, "ClosedSurveyResponse"), New System.Data.SqlClient.SqlParameter("@ClosedSurveyResponseDate", System.Data.SqlDbType.DateTime, 8, "ClosedSurveyResponseDate"), New System.Data.SqlClient.SqlParameter("@SalesID", System.Data.SqlDbType.Int, 4, "SalesID"), New System.Data.SqlClient.SqlParameter("@Impact", System.Data.SqlDbType.NVarChar, 2147483647, "Impact"), New System.Data.SqlClient.SqlParameter("@Severity", System.Data.SqlDbType.NVarChar, 2147483647, "Severity"), New System.Data.SqlClient.SqlParameter("@LevelOfEffort", System.Data.SqlDbType.NVarChar, 2147483647, "LevelOfEffort"), New System.Data.SqlClient.SqlParameter("@FYIOnly", System.Data.SqlDbType.Bit, 1, "FYIOnly"), New System.Data.SqlClient.SqlParameter("@Magnitude", System.Data.SqlDbType.NVarChar, 2147483647, "Magnitude"), New System.Data.SqlClient.SqlParameter("@Release", System.Data.SqlDbType.NVarChar, 2147483647, "Release"), New System.Data.SqlClient.SqlParameter("@NoAction", System.Data.SqlDbType.Bit, 1, "NoAction"), New System.Data.SqlClient.SqlParameter("@RelatedTaskID", System.Data.SqlDbType.Int, 4, "RelatedTaskID"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 2147483647, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 2147483647, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 2147483647, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 2147483647, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 2147483647, "Custom5"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 2147483647, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_TaskId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskId", System.Data.DataRowVersion.Original, Nothing)})
        Me.daTasks.UpdateCommand = Me.SqlUpdateCommand1
        ' the user combos: each on its own pick list (GetUsers), the Users table itself (Mono resolves no "Users.UserName" member on a DataSet)
        Me.ddUser.DataSource = Me.DsUserPickList1.Tables("Users")
        Me.ddUser.DisplayMember = "UserName"
        Me.ddUser.ValueMember = "UserNum"
        Me.ddConfirmedBy.DataSource = Me.DsUserPickList2.Tables("Users")
        Me.ddConfirmedBy.DisplayMember = "UserName"
        Me.ddConfirmedBy.ValueMember = "UserNum"
        Me.ddStartedBy.DataSource = Me.DsUserPickList3.Tables("Users")
        Me.ddStartedBy.DisplayMember = "UserName"
        Me.ddStartedBy.ValueMember = "UserNum"
        Me.ddClosedBy.DataSource = Me.DsUserPickList4.Tables("Users")
        Me.ddClosedBy.DisplayMember = "UserName"
        Me.ddClosedBy.ValueMember = "UserNum"
        Me.ddAssignedBy.DataSource = Me.DsUserPickList5.Tables("Users")
        Me.ddAssignedBy.DisplayMember = "UserName"
        Me.ddAssignedBy.ValueMember = "UserNum"
        Me.txtTaskID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.TaskId", True))
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Descr", True))
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Notes", True))
        Me.txtExternalNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.PublicNotes", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.ProfileID", True))
        Me.txtProjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.ProjectID", True))
        Me.txtBudget.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Budget", True))
        Me.txtActual.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Actual", True))
        Me.txtURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.URL", True))
        Me.txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.NotifyWhenComplete", True))
        Me.txtDaysDueFromParentTaskClosed.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.DaysDueFromParentTaskClosed", True))
        Me.txtImpact.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Impact", True))
        Me.txtSeverity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Severity", True))
        Me.txtLevelOfEffort.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.LevelOfEffort", True))
        Me.txtClosedSurveyResponse.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.ClosedSurveyResponse", True))
        Me.ddTaskType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.TaskType", True))
        Me.ddPriority.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Priority", True))
        Me.ddHours.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.Hours", True))
        Me.ddHoursProjected.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsTasks1, "Tasks.HoursProjected", True))
        ' A check box shows a NULL bit unchecked and saves unchecked as 0 (Mono's binding throws on a NULL bit and then
        ' pushes none of the later bindings).
        Me.chkIsPublic.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.IsPublic", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkIsPublic.DataBindings("Checked").DataSourceNullValue = False
        Me.chkMustConfirm.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.MustConfirm", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkMustConfirm.DataBindings("Checked").DataSourceNullValue = False
        Me.chkConfirmed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.Confirmed", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkConfirmed.DataBindings("Checked").DataSourceNullValue = False
        Me.chkStarted.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.Started", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkStarted.DataBindings("Checked").DataSourceNullValue = False
        Me.chkClosed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.Closed", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkClosed.DataBindings("Checked").DataSourceNullValue = False
        Me.chkReminder.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.ReminderFlag", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkReminder.DataBindings("Checked").DataSourceNullValue = False
        Me.chkGlobal.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.GlobalTask", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkGlobal.DataBindings("Checked").DataSourceNullValue = False
        Me.chkCreateContact.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.CreateContactOnClose", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkCreateContact.DataBindings("Checked").DataSourceNullValue = False
        Me.chkMilestone.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.Milestone", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkMilestone.DataBindings("Checked").DataSourceNullValue = False
        Me.chkPhoneCall.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.PhoneCall", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkPhoneCall.DataBindings("Checked").DataSourceNullValue = False
        Me.chkDidNotRespond.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.DidNotRespond", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkDidNotRespond.DataBindings("Checked").DataSourceNullValue = False
        Me.chkFirstTimeResolution.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.FirstTimeResolution", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkFirstTimeResolution.DataBindings("Checked").DataSourceNullValue = False
        Me.chkFYIOnly.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.FYIOnly", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkFYIOnly.DataBindings("Checked").DataSourceNullValue = False
        Me.rdoHowTo.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.HowTo", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.rdoHowTo.DataBindings("Checked").DataSourceNullValue = False
        Me.rdoTechnical.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.Technical", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.rdoTechnical.DataBindings("Checked").DataSourceNullValue = False
        Me.rdoError.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsTasks1, "Tasks.TaskIsError", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.rdoError.DataBindings("Checked").DataSourceNullValue = False
        ' combos whose list the code or the lines above set (ValueMember = the column's key)
        Me.ddUser.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.UserNum", True))
        Me.ddAssignedBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.AssignedBy", True))
        Me.ddConfirmedBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.ConfirmedBy", True))
        Me.ddStartedBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.StartedBy", True))
        Me.ddClosedBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.ClosedBy", True))
        Me.ddProject.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.ProjectID", True))
        Me.ddParentTask.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.ParentTaskID", True))
        Me.ddProfileContact.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.ContactProfileID", True))
        Me.ddSalesOpportunity.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsTasks1, "Tasks.SalesID", True))
        Me.BindDatePicker(Me.dteDateDue, Me.DsTasks1, "Tasks.DateDue")
        Me.BindDatePicker(Me.dteReminderDate, Me.DsTasks1, "Tasks.Reminder")
        Me.BindDatePicker(Me.dteDateConfirmed, Me.DsTasks1, "Tasks.ConfirmedDate")
        Me.BindDatePicker(Me.dteDateStarted, Me.DsTasks1, "Tasks.DateStarted")
        Me.BindDatePicker(Me.dteDateClosed, Me.DsTasks1, "Tasks.DateClosed")
        Me.BindDatePicker(Me.dteEstimatedStartDate, Me.DsTasks1, "Tasks.EstimatedStartDate")
        Me.BindDatePicker(Me.dteOriginalDateDue, Me.DsTasks1, "Tasks.OriginalDateDue")
        Me.BindDatePicker(Me.dteInitialRequest, Me.DsTasks1, "Tasks.InitialRequest")
        Me.BindDatePicker(Me.dteFirstResponse, Me.DsTasks1, "Tasks.FirstResponse")
    End Sub

End Class
