' Designer code for frmTasksMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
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
    End Sub

End Class
