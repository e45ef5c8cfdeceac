' Designer code for frmProjectMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. InitializeComponentProjectRecord: the project record's
' adapter mapping and update, binding source, user lists and data bindings that the code relies on.
Partial Class frmProjectMain

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtProjectID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.DsUserPickList2 = New dsUserPickList()
        Me.DsUserPickList4 = New dsUserPickList()
        Me.DsUserPickList3 = New dsUserPickList()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList1 = New dsUserPickList()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddProjectType = New System.Windows.Forms.ComboBox()
        Me.chkStarted = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteDateCompleted = New System.Windows.Forms.DateTimePicker()
        Me.dteDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkCompleted = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtNotesA = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNotesB = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNotesC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DsProjects1 = New dsProjects()
        Me.cmdNewTask = New System.Windows.Forms.Button()
        Me.cmdDeleteTask = New System.Windows.Forms.Button()
        Me.cmdViewTasks = New System.Windows.Forms.Button()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.cmdExtendDueDates = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCustom10 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lstvColorLegend = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.bsProjects = New System.Windows.Forms.BindingSource()
        Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ddProjectStatus = New System.Windows.Forms.ComboBox()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.txtCustom9 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCustom8 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCustom7 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCustom6 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCustom5 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCustom4 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCustom3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCustom2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustom1 = New System.Windows.Forms.TextBox()
        Me.daProject = New System.Data.SqlClient.SqlDataAdapter()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.cmdNotify = New System.Windows.Forms.Button()
        Me.llblHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.rdoHTML = New System.Windows.Forms.RadioButton()
        Me.rdoText = New System.Windows.Forms.RadioButton()
        Me.ddPriority = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.dgParticipants = New Xceed.Grid.GridControl()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.dgTasks = New Xceed.Grid.GridControl()
        Me.ddContactType = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.daProjectTasks = New System.Data.SqlClient.SqlDataAdapter()
        Me.DsProjectTasks1 = New Belbenix.dsProjectTasks()
        Me.txtBudget = New System.Windows.Forms.TextBox()
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dteEstimatedStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteOriginalDateDue = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ddMainContact = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtPublicStatus = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtInternalStatus = New System.Windows.Forms.TextBox()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New MenuItem()
        Me.SplitContainer2 = New SplitContainer()
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUserPickList.TableMappings.Add("Table", "Users")
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.daProject.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daProjectTasks.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daProjectTasks.TableMappings.Add("Table", "Tasks")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.txtProjectID.Name = "txtProjectID"
        pnlLayout.Controls.Add(Me.txtProjectID)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.txtProjectName.Name = "txtProjectName"
        pnlLayout.Controls.Add(Me.txtProjectName)
        Me.lblUser.Name = "lblUser"
        pnlLayout.Controls.Add(Me.lblUser)
        Me.cmdNone.Name = "cmdNone"
        pnlLayout.Controls.Add(Me.cmdNone)
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.ddProjectType.Name = "ddProjectType"
        pnlLayout.Controls.Add(Me.ddProjectType)
        Me.chkStarted.Name = "chkStarted"
        pnlLayout.Controls.Add(Me.chkStarted)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.dteDateCompleted.Name = "dteDateCompleted"
        pnlLayout.Controls.Add(Me.dteDateCompleted)
        Me.dteDateStarted.Name = "dteDateStarted"
        pnlLayout.Controls.Add(Me.dteDateStarted)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.chkCompleted.Name = "chkCompleted"
        pnlLayout.Controls.Add(Me.chkCompleted)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.txtNotesA.Name = "txtNotesA"
        pnlLayout.Controls.Add(Me.txtNotesA)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.txtNotesB.Name = "txtNotesB"
        pnlLayout.Controls.Add(Me.txtNotesB)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.txtNotesC.Name = "txtNotesC"
        pnlLayout.Controls.Add(Me.txtNotesC)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        pnlLayout.Controls.Add(Me.ddAssignedTo)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.ddSoldBy.Name = "ddSoldBy"
        pnlLayout.Controls.Add(Me.ddSoldBy)
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        pnlLayout.Controls.Add(Me.ddProfileNavigator)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.cmdNewTask.Name = "cmdNewTask"
        pnlLayout.Controls.Add(Me.cmdNewTask)
        Me.cmdDeleteTask.Name = "cmdDeleteTask"
        pnlLayout.Controls.Add(Me.cmdDeleteTask)
        Me.cmdViewTasks.Name = "cmdViewTasks"
        pnlLayout.Controls.Add(Me.cmdViewTasks)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        pnlLayout.Controls.Add(Me.cmdExcelExport)
        Me.cmdExtendDueDates.Name = "cmdExtendDueDates"
        pnlLayout.Controls.Add(Me.cmdExtendDueDates)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.txtCustom10.Name = "txtCustom10"
        pnlLayout.Controls.Add(Me.txtCustom10)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.txtSQLText.Name = "txtSQLText"
        pnlLayout.Controls.Add(Me.txtSQLText)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.lstvColorLegend.Name = "lstvColorLegend"
        pnlLayout.Controls.Add(Me.lstvColorLegend)
        Me.dteDateDue.Name = "dteDateDue"
        pnlLayout.Controls.Add(Me.dteDateDue)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label37.Name = "Label37"
        pnlLayout.Controls.Add(Me.Label37)
        Me.ddProjectStatus.Name = "ddProjectStatus"
        pnlLayout.Controls.Add(Me.ddProjectStatus)
        Me.txtCustom9.Name = "txtCustom9"
        pnlLayout.Controls.Add(Me.txtCustom9)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.txtCustom8.Name = "txtCustom8"
        pnlLayout.Controls.Add(Me.txtCustom8)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.txtCustom7.Name = "txtCustom7"
        pnlLayout.Controls.Add(Me.txtCustom7)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.txtCustom6.Name = "txtCustom6"
        pnlLayout.Controls.Add(Me.txtCustom6)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtCustom5.Name = "txtCustom5"
        pnlLayout.Controls.Add(Me.txtCustom5)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.txtCustom4.Name = "txtCustom4"
        pnlLayout.Controls.Add(Me.txtCustom4)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.txtCustom3.Name = "txtCustom3"
        pnlLayout.Controls.Add(Me.txtCustom3)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.txtCustom2.Name = "txtCustom2"
        pnlLayout.Controls.Add(Me.txtCustom2)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.txtCustom1.Name = "txtCustom1"
        pnlLayout.Controls.Add(Me.txtCustom1)
        Me.txtSubject.Name = "txtSubject"
        pnlLayout.Controls.Add(Me.txtSubject)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.txtFrom.Name = "txtFrom"
        pnlLayout.Controls.Add(Me.txtFrom)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.txtMessage.Name = "txtMessage"
        pnlLayout.Controls.Add(Me.txtMessage)
        Me.cmdNotify.Name = "cmdNotify"
        pnlLayout.Controls.Add(Me.cmdNotify)
        Me.llblHTMLEditor.Name = "llblHTMLEditor"
        pnlLayout.Controls.Add(Me.llblHTMLEditor)
        Me.rdoHTML.Name = "rdoHTML"
        pnlLayout.Controls.Add(Me.rdoHTML)
        Me.rdoText.Name = "rdoText"
        pnlLayout.Controls.Add(Me.rdoText)
        Me.ddPriority.Name = "ddPriority"
        pnlLayout.Controls.Add(Me.ddPriority)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.ListBox1.Name = "ListBox1"
        pnlLayout.Controls.Add(Me.ListBox1)
        Me.dgParticipants.Name = "dgParticipants"
        pnlLayout.Controls.Add(Me.dgParticipants)
        Me.dgTasks.Name = "dgTasks"
        ' the project's tasks the Tasks tab fills, as the code fills them and reads the grid's rows
        Me.dgTasks.DataSource = Me.DsProjectTasks1
        Me.dgTasks.DataMember = "Tasks"
        pnlLayout.Controls.Add(Me.dgTasks)
        Me.ddContactType.Name = "ddContactType"
        pnlLayout.Controls.Add(Me.ddContactType)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.txtBudget.Name = "txtBudget"
        pnlLayout.Controls.Add(Me.txtBudget)
        Me.txtActual.Name = "txtActual"
        pnlLayout.Controls.Add(Me.txtActual)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.txtEventID.Name = "txtEventID"
        pnlLayout.Controls.Add(Me.txtEventID)
        Me.LinkLabel1.Name = "LinkLabel1"
        pnlLayout.Controls.Add(Me.LinkLabel1)
        Me.Label33.Name = "Label33"
        pnlLayout.Controls.Add(Me.Label33)
        Me.Label34.Name = "Label34"
        pnlLayout.Controls.Add(Me.Label34)
        Me.dteEstimatedStartDate.Name = "dteEstimatedStartDate"
        pnlLayout.Controls.Add(Me.dteEstimatedStartDate)
        Me.dteOriginalDateDue.Name = "dteOriginalDateDue"
        pnlLayout.Controls.Add(Me.dteOriginalDateDue)
        Me.Label35.Name = "Label35"
        pnlLayout.Controls.Add(Me.Label35)
        Me.ddMainContact.Name = "ddMainContact"
        pnlLayout.Controls.Add(Me.ddMainContact)
        Me.SplitContainer1.Name = "SplitContainer1"
        pnlLayout.Controls.Add(Me.SplitContainer1)
        Me.txtPublicStatus.Name = "txtPublicStatus"
        pnlLayout.Controls.Add(Me.txtPublicStatus)
        Me.Label32.Name = "Label32"
        pnlLayout.Controls.Add(Me.Label32)
        Me.Label36.Name = "Label36"
        pnlLayout.Controls.Add(Me.Label36)
        Me.txtInternalStatus.Name = "txtInternalStatus"
        pnlLayout.Controls.Add(Me.txtInternalStatus)
        Me.SplitContainer2.Name = "SplitContainer2"
        pnlLayout.Controls.Add(Me.SplitContainer2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage9.Name = "TabPage9"
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage8.Name = "TabPage8"
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmProjectMain"
        Me.InitializeComponentProjectRecord()
    End Sub

    ''' <summary>
    ''' What the lost designer code set up for the project record: daProject fills DsProjects1's Project table (the code
    ''' fills it without a table name and reads Tables("Project")) and saves the edited rows (UpdateProjectTable: rows are
    ''' only modified here; new projects and deletes go through other screens and IG_Project); bsProjects, which the code
    ''' navigates and ends edits on, shows that table; the user pick lists behind ddAssignedTo/ddSoldBy (GetUsers fills
    ''' DsUserPickList1/2); the edit controls' bindings. Date pickers are bound through BindDatePicker. The code
    ''' fills txtProfileName, txtBudget/txtActual (task totals) itself.
    ''' </summary>
    Private Sub InitializeComponentProjectRecord()
        Me.daProject.TableMappings.Add("Table", "Project")
        Me.SqlUpdateCommand1.CommandText = "UPDATE Project SET ProjectType = @ProjectType, ProfileID = @ProfileID, AssignedTo = @AssignedTo, SoldBy = @SoldBy, ProjectName = @ProjectName, Descr = @Descr, DateDue = @DateDue, Started = @Started, DateStarted = @DateStarted, Completed = @Completed, DateCompleted = @DateCompleted, NotesA = @NotesA, NotesB = @NotesB, NotesC = @NotesC, DateCreated = @DateCreated, DateChanged = @DateChanged, ChangedBy = @ChangedBy, Custom1 = @Custom1, Custom2 = @Custom2, Custom3 = @Custom3, Custom4 = @Custom4, Custom5 = @Custom5, Custom6 = @Custom6, Custom7 = @Custom7, Custom8 = @Custom8, Custom9 = @Custom9, Custom10 = @Custom10, EventID = @EventID, EstimatedStartDate = @EstimatedStartDate, OriginalDateDue = @OriginalDateDue, PublicStatus = @PublicStatus, MainContactProfileID = @MainContactProfileID, InternalStatus = @InternalStatus, ProjectStatusID = @ProjectStatusID WHERE (ProjectID = @Original_ProjectID)"
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProjectType", System.Data.SqlDbType.NVarChar, 2147483647, "ProjectType"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), New System.Data.SqlClient.SqlParameter("@ProjectName", System.Data.SqlDbType.NVarChar, 2147483647, "ProjectName"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@DateDue", System.Data.SqlDbType.DateTime, 8, "DateDue"), New System.Data.SqlClient.SqlParameter("@Started", System.Data.SqlDbType.Bit, 1, "Started"), New System.Data.SqlClient.SqlParameter("@DateStarted", System.Data.SqlDbType.DateTime, 8, "DateStarted"), New System.Data.SqlClient.SqlParameter("@Completed", System.Data.SqlDbType.Bit, 1, "Completed"), New System.Data.SqlClient.SqlParameter("@DateCompleted", System.Data.SqlDbType.DateTime, 8, "DateCompleted"), New System.Data.SqlClient.SqlParameter("@NotesA", System.Data.SqlDbType.NVarChar, 2147483647, "NotesA"), New System.Data.SqlClient.SqlParameter("@NotesB", System.Data.SqlDbType.NVarChar, 2147483647, "NotesB"), New System.Data.SqlClient.SqlParameter("@NotesC", System.Data.SqlDbType.NVarChar, 2147483647, "NotesC"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 2147483647, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 2147483647, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 2147483647, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 2147483647, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 2147483647, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 2147483647, "Custom5"), New System.Data.SqlClient.SqlParameter("@Custom6", System.Data.SqlDbType.NVarChar, 2147483647, "Custom6"), New System.Data.SqlClient.SqlParameter("@Custom7", System.Data.SqlDbType.NVarChar, 2147483647, "Custom7"), New System.Data.SqlClient.SqlParameter("@Custom8", System.Data.SqlDbType.NVarChar, 2147483647, "Custom8"), New System.Data.SqlClient.SqlParameter("@Custom9", System.Data.SqlDbType.NVarChar, 2147483647, "Custom9"), New System.Data.SqlClient.SqlParameter("@Custom10", System.Data.SqlDbType.NVarChar, 2147483647, "Custom10"), New System.Data.SqlClient.SqlParameter("@EventID", System.Data.SqlDbType.Int, 4, "EventID"), New System.Data.SqlClient.SqlParameter("@EstimatedStartDate", System.Data.SqlDbType.DateTime, 8, "EstimatedStartDate"), New System.Data.SqlClient.SqlParameter("@OriginalDateDue", System.Data.SqlDbType.DateTime, 8, "OriginalDateDue"), New System.Data.SqlClient.SqlParameter("@PublicStatus", System.Data.SqlDbType.NVarChar, 2147483647, "PublicStatus"), New System.Data.SqlClient.SqlParameter("@MainContactProfileID", System.Data.SqlDbType.Int, 4, "MainContactProfileID"), New System.Data.SqlClient.SqlParameter("@InternalStatus", System.Data.SqlDbType.NVarChar, 2147483647, "InternalStatus"), New System.Data.SqlClient.SqlParameter("@ProjectStatusID", System.Data.SqlDbType.Int, 4, "ProjectStatusID"), New System.Data.SqlClient.SqlParameter("@Original_ProjectID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing)})
        Me.daProject.UpdateCommand = Me.SqlUpdateCommand1
        Me.bsProjects.DataSource = Me.DsProjects1
        Me.bsProjects.DataMember = "Project"
        Me.ddAssignedTo.DataSource = Me.DsUserPickList1.Tables("Users")
        Me.ddAssignedTo.DisplayMember = "UserName"
        Me.ddAssignedTo.ValueMember = "UserNum"
        Me.ddSoldBy.DataSource = Me.DsUserPickList2.Tables("Users")
        Me.ddSoldBy.DisplayMember = "UserName"
        Me.ddSoldBy.ValueMember = "UserNum"
        Me.txtProjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "ProjectID", True))
        Me.txtProjectName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "ProjectName", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "ProfileID", True))
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Descr", True))
        Me.txtNotesA.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "NotesA", True))
        Me.txtNotesB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "NotesB", True))
        Me.txtNotesC.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "NotesC", True))
        Me.txtEventID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "EventID", True))
        Me.txtPublicStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "PublicStatus", True))
        Me.txtInternalStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "InternalStatus", True))
        Me.txtCustom1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom1", True))
        Me.txtCustom2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom2", True))
        Me.txtCustom3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom3", True))
        Me.txtCustom4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom4", True))
        Me.txtCustom5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom5", True))
        Me.txtCustom6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom6", True))
        Me.txtCustom7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom7", True))
        Me.txtCustom8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom8", True))
        Me.txtCustom9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom9", True))
        Me.txtCustom10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "Custom10", True))
        Me.ddProjectType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsProjects, "ProjectType", True))
        ' A check box shows a NULL bit unchecked and saves unchecked as 0 (Mono's binding throws on a NULL bit).
        Me.chkStarted.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsProjects, "Started", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkStarted.DataBindings("Checked").DataSourceNullValue = False
        Me.chkCompleted.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsProjects, "Completed", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkCompleted.DataBindings("Checked").DataSourceNullValue = False
        Me.ddAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsProjects, "AssignedTo", True))
        Me.ddSoldBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsProjects, "SoldBy", True))
        Me.ddProjectStatus.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsProjects, "ProjectStatusID", True))
        Me.ddMainContact.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsProjects, "MainContactProfileID", True))
        Me.BindDatePicker(Me.dteDateDue, Me.bsProjects, "DateDue")
        Me.BindDatePicker(Me.dteEstimatedStartDate, Me.bsProjects, "EstimatedStartDate")
        Me.BindDatePicker(Me.dteOriginalDateDue, Me.bsProjects, "OriginalDateDue")
        Me.BindDatePicker(Me.dteDateCompleted, Me.bsProjects, "DateCompleted")
        Me.BindDatePicker(Me.dteDateStarted, Me.bsProjects, "DateStarted")
    End Sub

End Class
