Partial Public Class frmMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_TaskId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateDue", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDue", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GlobalTask", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GlobalTask", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Reminder", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reminder", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 254, "UserName"), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@DateDue", System.Data.SqlDbType.DateTime, 8, "DateDue"), New System.Data.SqlClient.SqlParameter("@Reminder", System.Data.SqlDbType.DateTime, 8, "Reminder"), New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Int, 4, "Closed"), New System.Data.SqlClient.SqlParameter("@GlobalTask", System.Data.SqlDbType.Int, 4, "GlobalTask"), New System.Data.SqlClient.SqlParameter("@ContactID", System.Data.SqlDbType.Int, 4, "ContactID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT TaskId, Descr, UserName, UserNum, DateCreated, DateChanged, DateDue, Remin" & _
    "der, Closed, GlobalTask, ContactID, ProfileID FROM Tasks ORDER BY DateDue DESC"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 4000, "Descr"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 254, "UserName"), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@DateDue", System.Data.SqlDbType.DateTime, 8, "DateDue"), New System.Data.SqlClient.SqlParameter("@Reminder", System.Data.SqlDbType.DateTime, 8, "Reminder"), New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Int, 4, "Closed"), New System.Data.SqlClient.SqlParameter("@GlobalTask", System.Data.SqlDbType.Int, 4, "GlobalTask"), New System.Data.SqlClient.SqlParameter("@ContactID", System.Data.SqlDbType.Int, 4, "ContactID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Original_TaskId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateDue", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDue", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 4000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GlobalTask", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GlobalTask", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Reminder", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reminder", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@TaskId", System.Data.SqlDbType.Int, 4, "TaskId")})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dsDataDump
        '
        Me.dsDataDump.DataSetName = "NewDataSet"
        Me.dsDataDump.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'daDataDump
        '
        Me.daDataDump.DeleteCommand = Me.SqlDeleteCommand2
        Me.daDataDump.InsertCommand = Me.SqlInsertCommand2
        Me.daDataDump.SelectCommand = Me.SqlSelectCommand2
        Me.daDataDump.UpdateCommand = Me.SqlUpdateCommand2
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem305})
        '
        'MenuItem305
        '
        Me.MenuItem305.Index = 0
        Me.MenuItem305.Text = "Close SyvaTix"
        '
        'txtUsernum
        '
        Me.txtUsernum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsernum.Location = New System.Drawing.Point(880, 620)
        Me.txtUsernum.Name = "txtUsernum"
        Me.txtUsernum.Size = New System.Drawing.Size(100, 22)
        Me.txtUsernum.TabIndex = 20
        Me.txtUsernum.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilesToolStripMenuItem, Me.ContactsToolStripMenuItem, Me.TasksToolStripMenuItem, Me.EventsToolStripMenuItem, Me.CommitteesToolStripMenuItem, Me.RevenueToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.CommunicationToolStripMenuItem, Me.AdminToolStripMenuItem, Me.WindowToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AdCampaignsMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.MdiWindowListItem = Me.WindowToolStripMenuItem
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(992, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProfilesToolStripMenuItem
        '
        Me.ProfilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectProfilesToolStripMenuItem, Me.CreateaNewProfileToolStripMenuItem, Me.ToolStripSeparator1, Me.NewOrganizationProfileWizardToolStripMenuItem, Me.ToolStripSeparator2, Me.ProfileChangeRequestsFromWebToolStripMenuItem, Me.FrontDeskReferralsToolStripMenuItem, Me.ProfileToolsToolStripMenuItem})
        Me.ProfilesToolStripMenuItem.Name = "ProfilesToolStripMenuItem"
        Me.ProfilesToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ProfilesToolStripMenuItem.Text = "&Profiles"
        '
        'SelectProfilesToolStripMenuItem
        '
        Me.SelectProfilesToolStripMenuItem.Image = CType(resources.GetObject("SelectProfilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectProfilesToolStripMenuItem.Name = "SelectProfilesToolStripMenuItem"
        Me.SelectProfilesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.SelectProfilesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.SelectProfilesToolStripMenuItem.Text = "Select Profiles"
        '
        'CreateaNewProfileToolStripMenuItem
        '
        Me.CreateaNewProfileToolStripMenuItem.Image = CType(resources.GetObject("CreateaNewProfileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateaNewProfileToolStripMenuItem.Name = "CreateaNewProfileToolStripMenuItem"
        Me.CreateaNewProfileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.CreateaNewProfileToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.CreateaNewProfileToolStripMenuItem.Text = "Create a New Profile"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(286, 6)
        '
        'NewOrganizationProfileWizardToolStripMenuItem
        '
        Me.NewOrganizationProfileWizardToolStripMenuItem.Image = CType(resources.GetObject("NewOrganizationProfileWizardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewOrganizationProfileWizardToolStripMenuItem.Name = "NewOrganizationProfileWizardToolStripMenuItem"
        Me.NewOrganizationProfileWizardToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.NewOrganizationProfileWizardToolStripMenuItem.Text = "New Organization Profile Wizard"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(286, 6)
        '
        'ProfileChangeRequestsFromWebToolStripMenuItem
        '
        Me.ProfileChangeRequestsFromWebToolStripMenuItem.Name = "ProfileChangeRequestsFromWebToolStripMenuItem"
        Me.ProfileChangeRequestsFromWebToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileChangeRequestsFromWebToolStripMenuItem.Text = "Profile Change Requests (From Web)"
        '
        'FrontDeskReferralsToolStripMenuItem
        '
        Me.FrontDeskReferralsToolStripMenuItem.Name = "FrontDeskReferralsToolStripMenuItem"
        Me.FrontDeskReferralsToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.FrontDeskReferralsToolStripMenuItem.Text = "Front Desk Referrals"
        '
        'ProfileToolsToolStripMenuItem
        '
        Me.ProfileToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateAddressInheritenceToolStripMenuItem, Me.UpdateEncryptedProfileIDsToolStripMenuItem})
        Me.ProfileToolsToolStripMenuItem.Name = "ProfileToolsToolStripMenuItem"
        Me.ProfileToolsToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileToolsToolStripMenuItem.Text = "Profile Tools"
        '
        'UpdateAddressInheritenceToolStripMenuItem
        '
        Me.UpdateAddressInheritenceToolStripMenuItem.Name = "UpdateAddressInheritenceToolStripMenuItem"
        Me.UpdateAddressInheritenceToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.UpdateAddressInheritenceToolStripMenuItem.Text = "Update Address Inheritence"
        Me.UpdateAddressInheritenceToolStripMenuItem.Visible = False
        '
        'UpdateEncryptedProfileIDsToolStripMenuItem
        '
        Me.UpdateEncryptedProfileIDsToolStripMenuItem.Name = "UpdateEncryptedProfileIDsToolStripMenuItem"
        Me.UpdateEncryptedProfileIDsToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.UpdateEncryptedProfileIDsToolStripMenuItem.Text = "Update Encrypted ProfileID Fields"
        '
        'ContactsToolStripMenuItem
        '
        Me.ContactsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectContactsToolStripMenuItem, Me.CreateNewContactToolStripMenuItem, Me.ToolStripSeparator35, Me.SelectSalesOpportunitiesToolStripMenuItem, Me.CreateNewSalesOpportunitiesToolStripMenuItem})
        Me.ContactsToolStripMenuItem.Name = "ContactsToolStripMenuItem"
        Me.ContactsToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ContactsToolStripMenuItem.Text = "&Contacts"
        '
        'SelectContactsToolStripMenuItem
        '
        Me.SelectContactsToolStripMenuItem.Image = CType(resources.GetObject("SelectContactsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectContactsToolStripMenuItem.Name = "SelectContactsToolStripMenuItem"
        Me.SelectContactsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.SelectContactsToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.SelectContactsToolStripMenuItem.Text = "Select Contacts"
        '
        'CreateNewContactToolStripMenuItem
        '
        Me.CreateNewContactToolStripMenuItem.Image = CType(resources.GetObject("CreateNewContactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateNewContactToolStripMenuItem.Name = "CreateNewContactToolStripMenuItem"
        Me.CreateNewContactToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.CreateNewContactToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CreateNewContactToolStripMenuItem.Text = "Create New Contact"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(255, 6)
        '
        'SelectSalesOpportunitiesToolStripMenuItem
        '
        Me.SelectSalesOpportunitiesToolStripMenuItem.Name = "SelectSalesOpportunitiesToolStripMenuItem"
        Me.SelectSalesOpportunitiesToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.SelectSalesOpportunitiesToolStripMenuItem.Text = "Select Sales Opportunities"
        '
        'CreateNewSalesOpportunitiesToolStripMenuItem
        '
        Me.CreateNewSalesOpportunitiesToolStripMenuItem.Name = "CreateNewSalesOpportunitiesToolStripMenuItem"
        Me.CreateNewSalesOpportunitiesToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CreateNewSalesOpportunitiesToolStripMenuItem.Text = "Create New Sales Opportunities"
        '
        'TasksToolStripMenuItem
        '
        Me.TasksToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectTasksToolStripMenuItem, Me.CreateANewTaskToolStripMenuItem, Me.ToolStripSeparator34, Me.SelectProjectToolStripMenuItem, Me.CreateNewProjectToolStripMenuItem, Me.ProjectTemplatesToolStripMenuItem, Me.ProjectSummaryToolStripMenuItem})
        Me.TasksToolStripMenuItem.Name = "TasksToolStripMenuItem"
        Me.TasksToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.TasksToolStripMenuItem.Text = "&Tasks"
        '
        'SelectTasksToolStripMenuItem
        '
        Me.SelectTasksToolStripMenuItem.Image = CType(resources.GetObject("SelectTasksToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectTasksToolStripMenuItem.Name = "SelectTasksToolStripMenuItem"
        Me.SelectTasksToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.SelectTasksToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.SelectTasksToolStripMenuItem.Text = "Select Tasks"
        '
        'CreateANewTaskToolStripMenuItem
        '
        Me.CreateANewTaskToolStripMenuItem.Image = CType(resources.GetObject("CreateANewTaskToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateANewTaskToolStripMenuItem.Name = "CreateANewTaskToolStripMenuItem"
        Me.CreateANewTaskToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.CreateANewTaskToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.CreateANewTaskToolStripMenuItem.Text = "Create a New Task"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(232, 6)
        '
        'SelectProjectToolStripMenuItem
        '
        Me.SelectProjectToolStripMenuItem.Image = CType(resources.GetObject("SelectProjectToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectProjectToolStripMenuItem.Name = "SelectProjectToolStripMenuItem"
        Me.SelectProjectToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.SelectProjectToolStripMenuItem.Text = "Select Projects"
        '
        'CreateNewProjectToolStripMenuItem
        '
        Me.CreateNewProjectToolStripMenuItem.Image = CType(resources.GetObject("CreateNewProjectToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateNewProjectToolStripMenuItem.Name = "CreateNewProjectToolStripMenuItem"
        Me.CreateNewProjectToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.CreateNewProjectToolStripMenuItem.Text = "Create New Project"
        '
        'ProjectTemplatesToolStripMenuItem
        '
        Me.ProjectTemplatesToolStripMenuItem.Name = "ProjectTemplatesToolStripMenuItem"
        Me.ProjectTemplatesToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ProjectTemplatesToolStripMenuItem.Text = "Project Templates"
        '
        'ProjectSummaryToolStripMenuItem
        '
        Me.ProjectSummaryToolStripMenuItem.Name = "ProjectSummaryToolStripMenuItem"
        Me.ProjectSummaryToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ProjectSummaryToolStripMenuItem.Text = "Project Summary"
        '
        'EventsToolStripMenuItem
        '
        Me.EventsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectEventsToolStripMenuItem, Me.ToolStripSeparator32, Me.CreateNewEventsToolStripMenuItem, Me.ToolStripSeparator33, Me.EventRequestCommunityEventsToolStripMenuItem})
        Me.EventsToolStripMenuItem.Name = "EventsToolStripMenuItem"
        Me.EventsToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.EventsToolStripMenuItem.Text = "&Events"
        '
        'SelectEventsToolStripMenuItem
        '
        Me.SelectEventsToolStripMenuItem.Image = CType(resources.GetObject("SelectEventsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectEventsToolStripMenuItem.Name = "SelectEventsToolStripMenuItem"
        Me.SelectEventsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.SelectEventsToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.SelectEventsToolStripMenuItem.Text = "Select Events"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(279, 6)
        '
        'CreateNewEventsToolStripMenuItem
        '
        Me.CreateNewEventsToolStripMenuItem.Image = CType(resources.GetObject("CreateNewEventsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateNewEventsToolStripMenuItem.Name = "CreateNewEventsToolStripMenuItem"
        Me.CreateNewEventsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.CreateNewEventsToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.CreateNewEventsToolStripMenuItem.Text = "Create New Events"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(279, 6)
        '
        'EventRequestCommunityEventsToolStripMenuItem
        '
        Me.EventRequestCommunityEventsToolStripMenuItem.Image = CType(resources.GetObject("EventRequestCommunityEventsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EventRequestCommunityEventsToolStripMenuItem.Name = "EventRequestCommunityEventsToolStripMenuItem"
        Me.EventRequestCommunityEventsToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.EventRequestCommunityEventsToolStripMenuItem.Text = "Event Requests (Community Events)"
        '
        'CommitteesToolStripMenuItem
        '
        Me.CommitteesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectCommitteesToolStripMenuItem, Me.ToolStripSeparator31, Me.CreateNewCommitteeToolStripMenuItem})
        Me.CommitteesToolStripMenuItem.Name = "CommitteesToolStripMenuItem"
        Me.CommitteesToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.CommitteesToolStripMenuItem.Text = "&Committees"
        '
        'SelectCommitteesToolStripMenuItem
        '
        Me.SelectCommitteesToolStripMenuItem.Image = CType(resources.GetObject("SelectCommitteesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectCommitteesToolStripMenuItem.Name = "SelectCommitteesToolStripMenuItem"
        Me.SelectCommitteesToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SelectCommitteesToolStripMenuItem.Text = "Select Committees"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(206, 6)
        '
        'CreateNewCommitteeToolStripMenuItem
        '
        Me.CreateNewCommitteeToolStripMenuItem.Image = CType(resources.GetObject("CreateNewCommitteeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateNewCommitteeToolStripMenuItem.Name = "CreateNewCommitteeToolStripMenuItem"
        Me.CreateNewCommitteeToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CreateNewCommitteeToolStripMenuItem.Text = "Create New Committee"
        '
        'RevenueToolStripMenuItem
        '
        Me.RevenueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectInvoicesToolStripMenuItem, Me.ToolStripMenuItem18, Me.ToolStripSeparator23, Me.CreateANewInvoiceToolStripMenuItem, Me.AUtoGenerateInvoicesToolStripMenuItem, Me.GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem, Me.AutoIncreaseDecreaseBillingItemsToolStripMenuItem, Me.CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem, Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem, Me.ToolStripSeparator24, Me.CreateANewPaymentToolStripMenuItem, Me.ToolStripSeparator25, Me.PostInvoicesToolStripMenuItem, Me.PostInvoicePaymentsToolStripMenuItem, Me.PostUnappliedPaymentsToolStripMenuItem, Me.PostAdjustmentsToolStripMenuItem, Me.ToolStripSeparator26, Me.PostTransactionsToolStripMenuItem, Me.ToolStripSeparator39, Me.ToolStripMenuItem9, Me.ToolStripSeparator27, Me.RevenueRecognitionToolStripMenuItem, Me.ToolStripSeparator46, Me.BatchEntryAdminToolStripMenuItem, Me.ToolStripSeparator28, Me.CreditCardPaymentProcessingToolStripMenuItem, Me.ManualRefundProcessingToolStripMenuItem, Me.ToolStripSeparator29, Me.OnlinePaymentHoldingTankToolStripMenuItem, Me.ToolStripSeparator30, Me.SelectPledgrCampaigeToolStripMenuItem, Me.CreateANewPledgeCampaignToolStripMenuItem})
        Me.RevenueToolStripMenuItem.Name = "RevenueToolStripMenuItem"
        Me.RevenueToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.RevenueToolStripMenuItem.Text = "&Revenue"
        '
        'SelectInvoicesToolStripMenuItem
        '
        Me.SelectInvoicesToolStripMenuItem.Image = CType(resources.GetObject("SelectInvoicesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectInvoicesToolStripMenuItem.Name = "SelectInvoicesToolStripMenuItem"
        Me.SelectInvoicesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.SelectInvoicesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.SelectInvoicesToolStripMenuItem.Text = "Select Invoices"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem18.Text = "Select Payments"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(346, 6)
        '
        'CreateANewInvoiceToolStripMenuItem
        '
        Me.CreateANewInvoiceToolStripMenuItem.Image = CType(resources.GetObject("CreateANewInvoiceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateANewInvoiceToolStripMenuItem.Name = "CreateANewInvoiceToolStripMenuItem"
        Me.CreateANewInvoiceToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.CreateANewInvoiceToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CreateANewInvoiceToolStripMenuItem.Text = "Create a New Invoice"
        '
        'AUtoGenerateInvoicesToolStripMenuItem
        '
        Me.AUtoGenerateInvoicesToolStripMenuItem.Image = CType(resources.GetObject("AUtoGenerateInvoicesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AUtoGenerateInvoicesToolStripMenuItem.Name = "AUtoGenerateInvoicesToolStripMenuItem"
        Me.AUtoGenerateInvoicesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.AUtoGenerateInvoicesToolStripMenuItem.Text = "AutoGenerate Invoices"
        '
        'GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem
        '
        Me.GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem.Name = "GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem"
        Me.GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem.Text = "Generate One Time Invoice For Multiple Profiles"
        '
        'AutoIncreaseDecreaseBillingItemsToolStripMenuItem
        '
        Me.AutoIncreaseDecreaseBillingItemsToolStripMenuItem.Name = "AutoIncreaseDecreaseBillingItemsToolStripMenuItem"
        Me.AutoIncreaseDecreaseBillingItemsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.AutoIncreaseDecreaseBillingItemsToolStripMenuItem.Text = "Auto Increase/Decrease Billing Items"
        '
        'CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem
        '
        Me.CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Image = CType(resources.GetObject("CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Name = "CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem"
        Me.CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem.Text = "Write Off Invoices"
        '
        'AutomaticRevenueCalculationsARCBETAToolStripMenuItem
        '
        Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAutomaticRevenueCalculationARCToolStripMenuItem, Me.EditAutomaticRevenueCalculationARCToolStripMenuItem})
        Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem.Image = CType(resources.GetObject("AutomaticRevenueCalculationsARCBETAToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem.Name = "AutomaticRevenueCalculationsARCBETAToolStripMenuItem"
        Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.AutomaticRevenueCalculationsARCBETAToolStripMenuItem.Text = "Automatic Revenue Calculations (ARC)"
        '
        'NewAutomaticRevenueCalculationARCToolStripMenuItem
        '
        Me.NewAutomaticRevenueCalculationARCToolStripMenuItem.Name = "NewAutomaticRevenueCalculationARCToolStripMenuItem"
        Me.NewAutomaticRevenueCalculationARCToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.NewAutomaticRevenueCalculationARCToolStripMenuItem.Text = "New Automatic Revenue Calculation (ARC)"
        '
        'EditAutomaticRevenueCalculationARCToolStripMenuItem
        '
        Me.EditAutomaticRevenueCalculationARCToolStripMenuItem.Name = "EditAutomaticRevenueCalculationARCToolStripMenuItem"
        Me.EditAutomaticRevenueCalculationARCToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.EditAutomaticRevenueCalculationARCToolStripMenuItem.Text = "Edit Automatic Revenue Calculation (ARC)"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(346, 6)
        '
        'CreateANewPaymentToolStripMenuItem
        '
        Me.CreateANewPaymentToolStripMenuItem.Image = CType(resources.GetObject("CreateANewPaymentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateANewPaymentToolStripMenuItem.Name = "CreateANewPaymentToolStripMenuItem"
        Me.CreateANewPaymentToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CreateANewPaymentToolStripMenuItem.Text = "Create a New Payment"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(346, 6)
        '
        'PostInvoicesToolStripMenuItem
        '
        Me.PostInvoicesToolStripMenuItem.Name = "PostInvoicesToolStripMenuItem"
        Me.PostInvoicesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PostInvoicesToolStripMenuItem.Text = "Post Invoices"
        Me.PostInvoicesToolStripMenuItem.Visible = False
        '
        'PostInvoicePaymentsToolStripMenuItem
        '
        Me.PostInvoicePaymentsToolStripMenuItem.Name = "PostInvoicePaymentsToolStripMenuItem"
        Me.PostInvoicePaymentsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PostInvoicePaymentsToolStripMenuItem.Text = "Post Invoice Payments"
        Me.PostInvoicePaymentsToolStripMenuItem.Visible = False
        '
        'PostUnappliedPaymentsToolStripMenuItem
        '
        Me.PostUnappliedPaymentsToolStripMenuItem.Name = "PostUnappliedPaymentsToolStripMenuItem"
        Me.PostUnappliedPaymentsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PostUnappliedPaymentsToolStripMenuItem.Text = "Post Unapplied Payments"
        Me.PostUnappliedPaymentsToolStripMenuItem.Visible = False
        '
        'PostAdjustmentsToolStripMenuItem
        '
        Me.PostAdjustmentsToolStripMenuItem.Name = "PostAdjustmentsToolStripMenuItem"
        Me.PostAdjustmentsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PostAdjustmentsToolStripMenuItem.Text = "Post Adjustments"
        Me.PostAdjustmentsToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(346, 6)
        Me.ToolStripSeparator26.Visible = False
        '
        'PostTransactionsToolStripMenuItem
        '
        Me.PostTransactionsToolStripMenuItem.Image = CType(resources.GetObject("PostTransactionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PostTransactionsToolStripMenuItem.Name = "PostTransactionsToolStripMenuItem"
        Me.PostTransactionsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PostTransactionsToolStripMenuItem.Text = "Post Transactions"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(346, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem9.Text = "View Posted Transactions"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(346, 6)
        '
        'RevenueRecognitionToolStripMenuItem
        '
        Me.RevenueRecognitionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccrualRevenueRecognitionSummaryToolStripMenuItem})
        Me.RevenueRecognitionToolStripMenuItem.Name = "RevenueRecognitionToolStripMenuItem"
        Me.RevenueRecognitionToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.RevenueRecognitionToolStripMenuItem.Text = "Revenue Recognition "
        '
        'AccrualRevenueRecognitionSummaryToolStripMenuItem
        '
        Me.AccrualRevenueRecognitionSummaryToolStripMenuItem.Name = "AccrualRevenueRecognitionSummaryToolStripMenuItem"
        Me.AccrualRevenueRecognitionSummaryToolStripMenuItem.Size = New System.Drawing.Size(344, 22)
        Me.AccrualRevenueRecognitionSummaryToolStripMenuItem.Text = "Accrual Revenue Recognition Summary"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(346, 6)
        '
        'BatchEntryAdminToolStripMenuItem
        '
        Me.BatchEntryAdminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteBatchEntriesToolStripMenuItem, Me.FlagInvoiceBatchAsSentToolStripMenuItem})
        Me.BatchEntryAdminToolStripMenuItem.Name = "BatchEntryAdminToolStripMenuItem"
        Me.BatchEntryAdminToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.BatchEntryAdminToolStripMenuItem.Text = "Batch Entry Admin"
        '
        'DeleteBatchEntriesToolStripMenuItem
        '
        Me.DeleteBatchEntriesToolStripMenuItem.Name = "DeleteBatchEntriesToolStripMenuItem"
        Me.DeleteBatchEntriesToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DeleteBatchEntriesToolStripMenuItem.Text = "Delete Batch Entries"
        '
        'FlagInvoiceBatchAsSentToolStripMenuItem
        '
        Me.FlagInvoiceBatchAsSentToolStripMenuItem.Name = "FlagInvoiceBatchAsSentToolStripMenuItem"
        Me.FlagInvoiceBatchAsSentToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.FlagInvoiceBatchAsSentToolStripMenuItem.Text = "Flag Invoice Batch as Sent"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(346, 6)
        '
        'CreditCardPaymentProcessingToolStripMenuItem
        '
        Me.CreditCardPaymentProcessingToolStripMenuItem.Image = CType(resources.GetObject("CreditCardPaymentProcessingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreditCardPaymentProcessingToolStripMenuItem.Name = "CreditCardPaymentProcessingToolStripMenuItem"
        Me.CreditCardPaymentProcessingToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CreditCardPaymentProcessingToolStripMenuItem.Text = "Credit Card Payment Processing"
        '
        'ManualRefundProcessingToolStripMenuItem
        '
        Me.ManualRefundProcessingToolStripMenuItem.Name = "ManualRefundProcessingToolStripMenuItem"
        Me.ManualRefundProcessingToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ManualRefundProcessingToolStripMenuItem.Text = "Manual Credit Card Refund Processing"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(346, 6)
        '
        'OnlinePaymentHoldingTankToolStripMenuItem
        '
        Me.OnlinePaymentHoldingTankToolStripMenuItem.Image = CType(resources.GetObject("OnlinePaymentHoldingTankToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OnlinePaymentHoldingTankToolStripMenuItem.Name = "OnlinePaymentHoldingTankToolStripMenuItem"
        Me.OnlinePaymentHoldingTankToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.OnlinePaymentHoldingTankToolStripMenuItem.Text = "Online Payment Holding Tank"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(346, 6)
        '
        'SelectPledgrCampaigeToolStripMenuItem
        '
        Me.SelectPledgrCampaigeToolStripMenuItem.Name = "SelectPledgrCampaigeToolStripMenuItem"
        Me.SelectPledgrCampaigeToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.SelectPledgrCampaigeToolStripMenuItem.Text = "Select Pledge Campaign"
        '
        'CreateANewPledgeCampaignToolStripMenuItem
        '
        Me.CreateANewPledgeCampaignToolStripMenuItem.Name = "CreateANewPledgeCampaignToolStripMenuItem"
        Me.CreateANewPledgeCampaignToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CreateANewPledgeCampaignToolStripMenuItem.Text = "Create a New Pledge Campaign"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileReportsToolStripMenuItem, Me.MemberReportsToolStripMenuItem, Me.SdsdToolStripMenuItem, Me.ContactReportsToolStripMenuItem, Me.TaskReportsToolStripMenuItem, Me.EventReportsToolStripMenuItem, Me.CommitteeReportsToolStripMenuItem, Me.RevenueReportsToolStripMenuItem, Me.SalesOpportunitiesToolStripMenuItem, Me.WebReportToolStripMenuItem, Me.ExceptionReportsToolStripMenuItem, Me.AdminReportsToolStripMenuItem, Me.ToolStripSeparator21, Me.CustomReportsToolStripMenuItem, Me.ToolStripSeparator44, Me.ToolStripMenuItem13, Me.ToolStripSeparator36, Me.SummaryStatisticsToolStripMenuItem, Me.QueryToolToolStripMenuItem, Me.SQLWriterToolToolStripMenuItem, Me.ReportWriterToolStripMenuItem, Me.DataDictionaryToolStripMenuItem, Me.ToolStripSeparator22, Me.DownloadLatestReportsToolStripMenuItem, Me.UploadCustomReportToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.ReportsToolStripMenuItem.Text = "&Reports"
        '
        'ProfileReportsToolStripMenuItem
        '
        Me.ProfileReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileListingToolStripMenuItem, Me.StatusSummaryToolStripMenuItem, Me.ProfileCoreDataSheetToolStripMenuItem, Me.ProfileFullInvolvementToolStripMenuItem, Me.ProfileByAffiliationToolStripMenuItem, Me.ProfileAffiliationsToolStripMenuItem, Me.ProfileAffiliationByRangeToolStripMenuItem, Me.ProfileAffiliationTypeToolStripMenuItem, Me.ProfileAddressesToolStripMenuItem, Me.ProfileRelationsToolStripMenuItem, Me.ProfileByStateToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.EnvelopesByAffiliationToolStripMenuItem, Me.EnvelopesByProfileToolStripMenuItem, Me.ProspectsAndMainProfilesToolStripMenuItem, Me.FakeInvoiceForProspectToolStripMenuItem, Me.ProfileChangeRequestsFromWebToolStripMenuItem1})
        Me.ProfileReportsToolStripMenuItem.Image = CType(resources.GetObject("ProfileReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProfileReportsToolStripMenuItem.Name = "ProfileReportsToolStripMenuItem"
        Me.ProfileReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ProfileReportsToolStripMenuItem.Text = "Profile Reports"
        '
        'ProfileListingToolStripMenuItem
        '
        Me.ProfileListingToolStripMenuItem.Name = "ProfileListingToolStripMenuItem"
        Me.ProfileListingToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileListingToolStripMenuItem.Text = "Profile Listing"
        '
        'StatusSummaryToolStripMenuItem
        '
        Me.StatusSummaryToolStripMenuItem.Name = "StatusSummaryToolStripMenuItem"
        Me.StatusSummaryToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.StatusSummaryToolStripMenuItem.Text = "Status Summary"
        '
        'ProfileCoreDataSheetToolStripMenuItem
        '
        Me.ProfileCoreDataSheetToolStripMenuItem.Name = "ProfileCoreDataSheetToolStripMenuItem"
        Me.ProfileCoreDataSheetToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileCoreDataSheetToolStripMenuItem.Text = "Profile Core Data Sheet"
        '
        'ProfileFullInvolvementToolStripMenuItem
        '
        Me.ProfileFullInvolvementToolStripMenuItem.Image = CType(resources.GetObject("ProfileFullInvolvementToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProfileFullInvolvementToolStripMenuItem.Name = "ProfileFullInvolvementToolStripMenuItem"
        Me.ProfileFullInvolvementToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileFullInvolvementToolStripMenuItem.Text = "Profile Full Involvement"
        '
        'ProfileByAffiliationToolStripMenuItem
        '
        Me.ProfileByAffiliationToolStripMenuItem.Name = "ProfileByAffiliationToolStripMenuItem"
        Me.ProfileByAffiliationToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileByAffiliationToolStripMenuItem.Text = "Profile By Affiliation"
        '
        'ProfileAffiliationsToolStripMenuItem
        '
        Me.ProfileAffiliationsToolStripMenuItem.Name = "ProfileAffiliationsToolStripMenuItem"
        Me.ProfileAffiliationsToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileAffiliationsToolStripMenuItem.Text = "Profile Affiliations"
        '
        'ProfileAffiliationByRangeToolStripMenuItem
        '
        Me.ProfileAffiliationByRangeToolStripMenuItem.Name = "ProfileAffiliationByRangeToolStripMenuItem"
        Me.ProfileAffiliationByRangeToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileAffiliationByRangeToolStripMenuItem.Text = "Profile Affiliation By Range"
        '
        'ProfileAffiliationTypeToolStripMenuItem
        '
        Me.ProfileAffiliationTypeToolStripMenuItem.Name = "ProfileAffiliationTypeToolStripMenuItem"
        Me.ProfileAffiliationTypeToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileAffiliationTypeToolStripMenuItem.Text = "Affiliation Type"
        '
        'ProfileAddressesToolStripMenuItem
        '
        Me.ProfileAddressesToolStripMenuItem.Image = CType(resources.GetObject("ProfileAddressesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProfileAddressesToolStripMenuItem.Name = "ProfileAddressesToolStripMenuItem"
        Me.ProfileAddressesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileAddressesToolStripMenuItem.Text = "Profile Addresses by Zip"
        '
        'ProfileRelationsToolStripMenuItem
        '
        Me.ProfileRelationsToolStripMenuItem.Name = "ProfileRelationsToolStripMenuItem"
        Me.ProfileRelationsToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileRelationsToolStripMenuItem.Text = "Profile Relations"
        '
        'ProfileByStateToolStripMenuItem
        '
        Me.ProfileByStateToolStripMenuItem.Name = "ProfileByStateToolStripMenuItem"
        Me.ProfileByStateToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProfileByStateToolStripMenuItem.Text = "Profile By State"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MailingLabelsAvery5160ByAffiliationToolStripMenuItem, Me.MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem, Me.MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem, Me.MailingLabelsAvery5160ByCategoryToolStripMenuItem, Me.MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem, Me.MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem, Me.MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem, Me.MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem, Me.MailingLabelsAvery5160NewMembersToolStripMenuItem, Me.MailingLabelsAvery5160RenewedMembersToolStripMenuItem, Me.MailingLabelsAvery5160ActivityRecordsToolStripMenuItem, Me.MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(289, 22)
        Me.ToolStripMenuItem1.Text = "Mailing Labels"
        '
        'MailingLabelsAvery5160ByAffiliationToolStripMenuItem
        '
        Me.MailingLabelsAvery5160ByAffiliationToolStripMenuItem.Name = "MailingLabelsAvery5160ByAffiliationToolStripMenuItem"
        Me.MailingLabelsAvery5160ByAffiliationToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160ByAffiliationToolStripMenuItem.Text = "Mailing Labels for By Affiliation"
        '
        'MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem
        '
        Me.MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem.Name = "MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem"
        Me.MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem.Text = "Mailing Labels for All Members With Address Type Parameter"
        '
        'MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem
        '
        Me.MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem.Name = "MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMen" & _
    "uItem"
        Me.MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem.Text = "Mailing Labels for Affiliation With Address Type Parameter)"
        '
        'MailingLabelsAvery5160ByCategoryToolStripMenuItem
        '
        Me.MailingLabelsAvery5160ByCategoryToolStripMenuItem.Name = "MailingLabelsAvery5160ByCategoryToolStripMenuItem"
        Me.MailingLabelsAvery5160ByCategoryToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160ByCategoryToolStripMenuItem.Text = "Mailing Labels by Category"
        '
        'MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem
        '
        Me.MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem.Name = "MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem"
        Me.MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem.Text = "Mailing Labels for All Members With Main Contacts"
        '
        'MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem
        '
        Me.MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem.Name = "MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem"
        Me.MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem.Text = "Mailing Labels for All Members and All Primary Relations"
        '
        'MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem
        '
        Me.MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem.Name = "MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem"
        Me.MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem.Text = "Mailing Labels for All Profiles Who Receive Communication to Members"
        '
        'MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem
        '
        Me.MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem.Name = "MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem"
        Me.MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem.Text = "Mailing Labels for Invoice Creation Batch"
        '
        'MailingLabelsAvery5160NewMembersToolStripMenuItem
        '
        Me.MailingLabelsAvery5160NewMembersToolStripMenuItem.Name = "MailingLabelsAvery5160NewMembersToolStripMenuItem"
        Me.MailingLabelsAvery5160NewMembersToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160NewMembersToolStripMenuItem.Text = "Mailing Labels for New Members"
        '
        'MailingLabelsAvery5160RenewedMembersToolStripMenuItem
        '
        Me.MailingLabelsAvery5160RenewedMembersToolStripMenuItem.Name = "MailingLabelsAvery5160RenewedMembersToolStripMenuItem"
        Me.MailingLabelsAvery5160RenewedMembersToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160RenewedMembersToolStripMenuItem.Text = "Mailing Labels for Renewed Members"
        '
        'MailingLabelsAvery5160ActivityRecordsToolStripMenuItem
        '
        Me.MailingLabelsAvery5160ActivityRecordsToolStripMenuItem.Name = "MailingLabelsAvery5160ActivityRecordsToolStripMenuItem"
        Me.MailingLabelsAvery5160ActivityRecordsToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsAvery5160ActivityRecordsToolStripMenuItem.Text = "Mailing Labels for Member Activity Records"
        '
        'MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem
        '
        Me.MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem.Name = "MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem"
        Me.MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem.Size = New System.Drawing.Size(482, 22)
        Me.MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem.Text = "Mailing Labels for Event Attendees by Date Range"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MembersAndMainProfilesToolStripMenuItem1, Me.NewToolStripMenuItem, Me.DroppedMemberToolStripMenuItem, Me.RenewedMembersToolStripMenuItem, Me.InvoiceCreationBatchToolStripMenuItem, Me.PastDueInvoicesToolStripMenuItem, Me.ByAffiliationToolStripMenuItem, Me.ReceivesCommunicationToMembersToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(289, 22)
        Me.ToolStripMenuItem2.Text = "Mailing Exports"
        '
        'MembersAndMainProfilesToolStripMenuItem1
        '
        Me.MembersAndMainProfilesToolStripMenuItem1.Name = "MembersAndMainProfilesToolStripMenuItem1"
        Me.MembersAndMainProfilesToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.MembersAndMainProfilesToolStripMenuItem1.Text = "Members and Main Profiles"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NewToolStripMenuItem.Text = "New Members"
        '
        'DroppedMemberToolStripMenuItem
        '
        Me.DroppedMemberToolStripMenuItem.Name = "DroppedMemberToolStripMenuItem"
        Me.DroppedMemberToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DroppedMemberToolStripMenuItem.Text = "Dropped Members"
        '
        'RenewedMembersToolStripMenuItem
        '
        Me.RenewedMembersToolStripMenuItem.Name = "RenewedMembersToolStripMenuItem"
        Me.RenewedMembersToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RenewedMembersToolStripMenuItem.Text = "Renewed Members"
        '
        'InvoiceCreationBatchToolStripMenuItem
        '
        Me.InvoiceCreationBatchToolStripMenuItem.Name = "InvoiceCreationBatchToolStripMenuItem"
        Me.InvoiceCreationBatchToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.InvoiceCreationBatchToolStripMenuItem.Text = "Invoice Creation Batch"
        '
        'PastDueInvoicesToolStripMenuItem
        '
        Me.PastDueInvoicesToolStripMenuItem.Name = "PastDueInvoicesToolStripMenuItem"
        Me.PastDueInvoicesToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.PastDueInvoicesToolStripMenuItem.Text = "Past Due Invoices"
        '
        'ByAffiliationToolStripMenuItem
        '
        Me.ByAffiliationToolStripMenuItem.Name = "ByAffiliationToolStripMenuItem"
        Me.ByAffiliationToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ByAffiliationToolStripMenuItem.Text = "By Affiliation"
        '
        'ReceivesCommunicationToMembersToolStripMenuItem
        '
        Me.ReceivesCommunicationToMembersToolStripMenuItem.Name = "ReceivesCommunicationToMembersToolStripMenuItem"
        Me.ReceivesCommunicationToMembersToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ReceivesCommunicationToMembersToolStripMenuItem.Text = "Receives Communication to Members"
        '
        'EnvelopesByAffiliationToolStripMenuItem
        '
        Me.EnvelopesByAffiliationToolStripMenuItem.Name = "EnvelopesByAffiliationToolStripMenuItem"
        Me.EnvelopesByAffiliationToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.EnvelopesByAffiliationToolStripMenuItem.Text = "Envelopes by Affiliation"
        '
        'EnvelopesByProfileToolStripMenuItem
        '
        Me.EnvelopesByProfileToolStripMenuItem.Name = "EnvelopesByProfileToolStripMenuItem"
        Me.EnvelopesByProfileToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.EnvelopesByProfileToolStripMenuItem.Text = "Envelopes by Profile"
        '
        'ProspectsAndMainProfilesToolStripMenuItem
        '
        Me.ProspectsAndMainProfilesToolStripMenuItem.Name = "ProspectsAndMainProfilesToolStripMenuItem"
        Me.ProspectsAndMainProfilesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ProspectsAndMainProfilesToolStripMenuItem.Text = "Prospects and Main Profiles"
        '
        'FakeInvoiceForProspectToolStripMenuItem
        '
        Me.FakeInvoiceForProspectToolStripMenuItem.Name = "FakeInvoiceForProspectToolStripMenuItem"
        Me.FakeInvoiceForProspectToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.FakeInvoiceForProspectToolStripMenuItem.Text = "Fake Invoice For Prospect"
        '
        'ProfileChangeRequestsFromWebToolStripMenuItem1
        '
        Me.ProfileChangeRequestsFromWebToolStripMenuItem1.Name = "ProfileChangeRequestsFromWebToolStripMenuItem1"
        Me.ProfileChangeRequestsFromWebToolStripMenuItem1.Size = New System.Drawing.Size(289, 22)
        Me.ProfileChangeRequestsFromWebToolStripMenuItem1.Text = "Profile Change Requests (From Web)"
        '
        'MemberReportsToolStripMenuItem
        '
        Me.MemberReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecutiveDashboardSummaryToolStripMenuItem, Me.ListingsByCategoryToolStripMenuItem, Me.ListingsByMemberTabularToolStripMenuItem, Me.ListingsByMemberPrintOnlyTabularToolStripMenuItem, Me.ListingsByMemberWebOnlyTabularToolStripMenuItem, Me.ListingsSetToExpireToolStripMenuItem, Me.NewMembersToolStripMenuItem, Me.NewMembersLettersToolStripMenuItem, Me.MemberAnniversariesByMonthToolStripMenuItem, Me.MemberCountsAsOfSpecifiedDateToolStripMenuItem, Me.MemberAnniversariesByMonthToolStripMenuItem1, Me.MemberJoinedToolStripMenuItem, Me.MemberDroppedToolStripMenuItem, Me.MemberRenewedToolStripMenuItem, Me.MemberActivityToolStripMenuItem, Me.MemberRetentionToolStripMenuItem, Me.MemberSegmentationToolStripMenuItem, Me.MemberLifetimeValueToolStripMenuItem, Me.MembersAndMainProfilesToolStripMenuItem, Me.MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem, Me.MemberProspectLetterToolStripMenuItem, Me.MembersWithNumberOfEmployeesToolStripMenuItem, Me.MemberInformationUpdateFormLetterToolStripMenuItem, Me.CategoriesAndKeywordToolStripMenuItem, Me.ReferralsByDateToolStripMenuItem, Me.ReferralsByTypeToolStripMenuItem, Me.DirectoryExportToolStripMenuItem, Me.MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem, Me.MembersNotSigningUpForEventsToolStripMenuItem, Me.MembershipDirectoryToolStripMenuItem})
        Me.MemberReportsToolStripMenuItem.Image = CType(resources.GetObject("MemberReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MemberReportsToolStripMenuItem.Name = "MemberReportsToolStripMenuItem"
        Me.MemberReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.MemberReportsToolStripMenuItem.Text = "Member Reports"
        '
        'ExecutiveDashboardSummaryToolStripMenuItem
        '
        Me.ExecutiveDashboardSummaryToolStripMenuItem.Image = CType(resources.GetObject("ExecutiveDashboardSummaryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExecutiveDashboardSummaryToolStripMenuItem.Name = "ExecutiveDashboardSummaryToolStripMenuItem"
        Me.ExecutiveDashboardSummaryToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ExecutiveDashboardSummaryToolStripMenuItem.Text = "Executive Dashboard Summary"
        '
        'ListingsByCategoryToolStripMenuItem
        '
        Me.ListingsByCategoryToolStripMenuItem.Name = "ListingsByCategoryToolStripMenuItem"
        Me.ListingsByCategoryToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ListingsByCategoryToolStripMenuItem.Text = "Listings By Category"
        '
        'ListingsByMemberTabularToolStripMenuItem
        '
        Me.ListingsByMemberTabularToolStripMenuItem.Name = "ListingsByMemberTabularToolStripMenuItem"
        Me.ListingsByMemberTabularToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ListingsByMemberTabularToolStripMenuItem.Text = "Listings By Member (Tabular)"
        '
        'ListingsByMemberPrintOnlyTabularToolStripMenuItem
        '
        Me.ListingsByMemberPrintOnlyTabularToolStripMenuItem.Name = "ListingsByMemberPrintOnlyTabularToolStripMenuItem"
        Me.ListingsByMemberPrintOnlyTabularToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ListingsByMemberPrintOnlyTabularToolStripMenuItem.Text = "Listings By Member Print Only (Tabular)"
        '
        'ListingsByMemberWebOnlyTabularToolStripMenuItem
        '
        Me.ListingsByMemberWebOnlyTabularToolStripMenuItem.Name = "ListingsByMemberWebOnlyTabularToolStripMenuItem"
        Me.ListingsByMemberWebOnlyTabularToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ListingsByMemberWebOnlyTabularToolStripMenuItem.Text = "Listings By Member Web Only (Tabular)"
        '
        'ListingsSetToExpireToolStripMenuItem
        '
        Me.ListingsSetToExpireToolStripMenuItem.Name = "ListingsSetToExpireToolStripMenuItem"
        Me.ListingsSetToExpireToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ListingsSetToExpireToolStripMenuItem.Text = "Listings Set to Expire"
        '
        'NewMembersToolStripMenuItem
        '
        Me.NewMembersToolStripMenuItem.Name = "NewMembersToolStripMenuItem"
        Me.NewMembersToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.NewMembersToolStripMenuItem.Text = "New Members"
        '
        'NewMembersLettersToolStripMenuItem
        '
        Me.NewMembersLettersToolStripMenuItem.Name = "NewMembersLettersToolStripMenuItem"
        Me.NewMembersLettersToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.NewMembersLettersToolStripMenuItem.Text = "New Members Letters"
        '
        'MemberAnniversariesByMonthToolStripMenuItem
        '
        Me.MemberAnniversariesByMonthToolStripMenuItem.Name = "MemberAnniversariesByMonthToolStripMenuItem"
        Me.MemberAnniversariesByMonthToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberAnniversariesByMonthToolStripMenuItem.Text = "Member Annual Billings"
        '
        'MemberCountsAsOfSpecifiedDateToolStripMenuItem
        '
        Me.MemberCountsAsOfSpecifiedDateToolStripMenuItem.Name = "MemberCountsAsOfSpecifiedDateToolStripMenuItem"
        Me.MemberCountsAsOfSpecifiedDateToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberCountsAsOfSpecifiedDateToolStripMenuItem.Text = "Member Counts as of Specified Date"
        '
        'MemberAnniversariesByMonthToolStripMenuItem1
        '
        Me.MemberAnniversariesByMonthToolStripMenuItem1.Name = "MemberAnniversariesByMonthToolStripMenuItem1"
        Me.MemberAnniversariesByMonthToolStripMenuItem1.Size = New System.Drawing.Size(389, 22)
        Me.MemberAnniversariesByMonthToolStripMenuItem1.Text = "Member Anniversary Dates By Month"
        '
        'MemberJoinedToolStripMenuItem
        '
        Me.MemberJoinedToolStripMenuItem.Image = CType(resources.GetObject("MemberJoinedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MemberJoinedToolStripMenuItem.Name = "MemberJoinedToolStripMenuItem"
        Me.MemberJoinedToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberJoinedToolStripMenuItem.Text = "Members Joined"
        '
        'MemberDroppedToolStripMenuItem
        '
        Me.MemberDroppedToolStripMenuItem.Image = CType(resources.GetObject("MemberDroppedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MemberDroppedToolStripMenuItem.Name = "MemberDroppedToolStripMenuItem"
        Me.MemberDroppedToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberDroppedToolStripMenuItem.Text = "Members Dropped"
        '
        'MemberRenewedToolStripMenuItem
        '
        Me.MemberRenewedToolStripMenuItem.Name = "MemberRenewedToolStripMenuItem"
        Me.MemberRenewedToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberRenewedToolStripMenuItem.Text = "Members Renewed"
        '
        'MemberActivityToolStripMenuItem
        '
        Me.MemberActivityToolStripMenuItem.Name = "MemberActivityToolStripMenuItem"
        Me.MemberActivityToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberActivityToolStripMenuItem.Text = "Member Activity"
        '
        'MemberRetentionToolStripMenuItem
        '
        Me.MemberRetentionToolStripMenuItem.Name = "MemberRetentionToolStripMenuItem"
        Me.MemberRetentionToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberRetentionToolStripMenuItem.Text = "Member Retention"
        '
        'MemberSegmentationToolStripMenuItem
        '
        Me.MemberSegmentationToolStripMenuItem.Name = "MemberSegmentationToolStripMenuItem"
        Me.MemberSegmentationToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberSegmentationToolStripMenuItem.Text = "Member Segmentation"
        '
        'MemberLifetimeValueToolStripMenuItem
        '
        Me.MemberLifetimeValueToolStripMenuItem.Name = "MemberLifetimeValueToolStripMenuItem"
        Me.MemberLifetimeValueToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberLifetimeValueToolStripMenuItem.Text = "Member Lifetime Value"
        '
        'MembersAndMainProfilesToolStripMenuItem
        '
        Me.MembersAndMainProfilesToolStripMenuItem.Name = "MembersAndMainProfilesToolStripMenuItem"
        Me.MembersAndMainProfilesToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MembersAndMainProfilesToolStripMenuItem.Text = "Members and Main Profiles"
        '
        'MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem
        '
        Me.MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem.Name = "MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem"
        Me.MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem.Text = "Members And All Profiles Who Receive Communication"
        '
        'MemberProspectLetterToolStripMenuItem
        '
        Me.MemberProspectLetterToolStripMenuItem.Name = "MemberProspectLetterToolStripMenuItem"
        Me.MemberProspectLetterToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberProspectLetterToolStripMenuItem.Text = "Member Prospect Letter"
        '
        'MembersWithNumberOfEmployeesToolStripMenuItem
        '
        Me.MembersWithNumberOfEmployeesToolStripMenuItem.Name = "MembersWithNumberOfEmployeesToolStripMenuItem"
        Me.MembersWithNumberOfEmployeesToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MembersWithNumberOfEmployeesToolStripMenuItem.Text = "Members With Number of Employees"
        '
        'MemberInformationUpdateFormLetterToolStripMenuItem
        '
        Me.MemberInformationUpdateFormLetterToolStripMenuItem.Name = "MemberInformationUpdateFormLetterToolStripMenuItem"
        Me.MemberInformationUpdateFormLetterToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberInformationUpdateFormLetterToolStripMenuItem.Text = "Member Information Update Form"
        '
        'CategoriesAndKeywordToolStripMenuItem
        '
        Me.CategoriesAndKeywordToolStripMenuItem.Name = "CategoriesAndKeywordToolStripMenuItem"
        Me.CategoriesAndKeywordToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.CategoriesAndKeywordToolStripMenuItem.Text = "Categories and Keyword"
        '
    End Sub

End Class
