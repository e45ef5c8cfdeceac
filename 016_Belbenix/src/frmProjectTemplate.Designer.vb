<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectTemplate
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectTemplate))
        Me.ddProjectType = New System.Windows.Forms.ComboBox()
        Me.DsProjectTypes1 = New dsProjectTypes()
        Me.txtTemplateID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkMustConfirm = New System.Windows.Forms.CheckBox()
        Me.txtDateDueDays = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtReminderDateDays = New System.Windows.Forms.TextBox()
        Me.ddPriority = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DsProjectTemplate1 = New DsProjectTemplate()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.daProjectTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daProjectTemplate = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddTaskType = New System.Windows.Forms.ComboBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNotifyEmail = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDaysDueFromParentTaskClosed = New System.Windows.Forms.TextBox()
        Me.chkMilestone = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddParentTask = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBudget = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHoursProjected = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New dsUserPickList()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.chkPublic = New System.Windows.Forms.CheckBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ddAssignedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList2 = New dsUserPickList()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgProjectTasks = New Xceed.Grid.GridControl()
        Me.colTemplateID = New Xceed.Grid.DataBoundColumn()
        Me.colProjectType = New Xceed.Grid.DataBoundColumn()
        Me.colProjectTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colTaskType = New Xceed.Grid.DataBoundColumn()
        Me.colMustConfirm = New Xceed.Grid.DataBoundColumn()
        Me.colPriority = New Xceed.Grid.DataBoundColumn()
        Me.colDateDueDays = New Xceed.Grid.DataBoundColumn()
        Me.colReminderDateDays = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colProjectTypeID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProjectType1 = New Xceed.Grid.DataBoundColumn()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1TemplateID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MustConfirm = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Priority = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDueDays = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReminderDateDays = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectTypeID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1TemplateID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MustConfirm = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Priority = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDueDays = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReminderDateDays = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectTypeID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.DsProjectTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProjectTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProjectTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddProjectType
        '
        Me.ddProjectType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProjectType.DataSource = Me.DsProjectTypes1
        Me.ddProjectType.DisplayMember = "ProjectType.ProjectType"
        Me.ddProjectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider1.SetHelpKeyword(Me.ddProjectType, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ddProjectType, System.Windows.Forms.HelpNavigator.Topic)
        Me.ddProjectType.Location = New System.Drawing.Point(299, 8)
        Me.ddProjectType.Name = "ddProjectType"
        Me.HelpProvider1.SetShowHelp(Me.ddProjectType, True)
        Me.ddProjectType.Size = New System.Drawing.Size(481, 22)
        Me.ddProjectType.TabIndex = 0
        Me.ddProjectType.ValueMember = "ProjectType.ProjectTypeID"
        '
        'DsProjectTypes1
        '
        Me.DsProjectTypes1.DataSetName = "dsProjectTypes"
        Me.DsProjectTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProjectTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtTemplateID
        '
        Me.txtTemplateID.Location = New System.Drawing.Point(292, 15)
        Me.txtTemplateID.Name = "txtTemplateID"
        Me.txtTemplateID.ReadOnly = True
        Me.txtTemplateID.Size = New System.Drawing.Size(100, 22)
        Me.txtTemplateID.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-3, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "SELECT A PROJECT TYPE:"
        '
        'chkMustConfirm
        '
        Me.chkMustConfirm.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkMustConfirm, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.chkMustConfirm, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkMustConfirm.Location = New System.Drawing.Point(421, 239)
        Me.chkMustConfirm.Name = "chkMustConfirm"
        Me.HelpProvider1.SetShowHelp(Me.chkMustConfirm, True)
        Me.chkMustConfirm.Size = New System.Drawing.Size(108, 18)
        Me.chkMustConfirm.TabIndex = 11
        Me.chkMustConfirm.Text = "Must Confirm"
        '
        'txtDateDueDays
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtDateDueDays, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDateDueDays, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDateDueDays.Location = New System.Drawing.Point(694, 180)
        Me.txtDateDueDays.Name = "txtDateDueDays"
        Me.HelpProvider1.SetShowHelp(Me.txtDateDueDays, True)
        Me.txtDateDueDays.Size = New System.Drawing.Size(81, 22)
        Me.txtDateDueDays.TabIndex = 8
        Me.txtDateDueDays.Text = "0"
        Me.txtDateDueDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(436, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(247, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Days from start date to reminder date"
        Me.Label3.UseMnemonic = False
        '
        'txtReminderDateDays
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtReminderDateDays, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtReminderDateDays, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReminderDateDays.Location = New System.Drawing.Point(694, 155)
        Me.txtReminderDateDays.Name = "txtReminderDateDays"
        Me.HelpProvider1.SetShowHelp(Me.txtReminderDateDays, True)
        Me.txtReminderDateDays.Size = New System.Drawing.Size(81, 22)
        Me.txtReminderDateDays.TabIndex = 7
        Me.txtReminderDateDays.Text = "0"
        Me.txtReminderDateDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddPriority
        '
        Me.ddPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPriority.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.ddPriority, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ddPriority, System.Windows.Forms.HelpNavigator.Topic)
        Me.ddPriority.ItemHeight = 14
        Me.ddPriority.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ddPriority.Location = New System.Drawing.Point(293, 211)
        Me.ddPriority.Name = "ddPriority"
        Me.HelpProvider1.SetShowHelp(Me.ddPriority, True)
        Me.ddPriority.Size = New System.Drawing.Size(88, 22)
        Me.ddPriority.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(2, 214)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Priority"
        '
        'DsProjectTemplate1
        '
        Me.DsProjectTemplate1.DataSetName = "DsProjectTemplate"
        Me.DsProjectTemplate1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProjectTemplate1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdCancel, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdCancel.Location = New System.Drawing.Point(318, 457)
        Me.cmdCancel.Name = "cmdCancel"
        Me.HelpProvider1.SetShowHelp(Me.cmdCancel, True)
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdDelete, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdDelete.Location = New System.Drawing.Point(214, 457)
        Me.cmdDelete.Name = "cmdDelete"
        Me.HelpProvider1.SetShowHelp(Me.cmdDelete, True)
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 20
        Me.cmdDelete.Text = "Delete"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdSave, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdSave.Location = New System.Drawing.Point(110, 457)
        Me.cmdSave.Name = "cmdSave"
        Me.HelpProvider1.SetShowHelp(Me.cmdSave, True)
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "Save"
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.cmdNew, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdNew, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdNew.Location = New System.Drawing.Point(6, 457)
        Me.cmdNew.Name = "cmdNew"
        Me.HelpProvider1.SetShowHelp(Me.cmdNew, True)
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 18
        Me.cmdNew.Text = "New"
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.txtDescr, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDescr, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescr.Location = New System.Drawing.Point(293, 43)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtDescr, True)
        Me.txtDescr.Size = New System.Drawing.Size(482, 22)
        Me.txtDescr.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 14)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Task Title"
        '
        'daProjectTypes
        '
        Me.daProjectTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daProjectTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daProjectTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daProjectTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProjectType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProjectTypeID", "ProjectTypeID"), New System.Data.Common.DataColumnMapping("ProjectType", "ProjectType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daProjectTypes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ProjectTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProjectType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectType", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProjectType", System.Data.SqlDbType.NVarChar, 50, "ProjectType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ProjectTypeID, ProjectType, Descr, DateCreated, DateChanged FROM ProjectType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProjectType", System.Data.SqlDbType.NVarChar, 50, "ProjectType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_ProjectTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProjectType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ProjectTypeID", System.Data.SqlDbType.Int, 4, "ProjectTypeID")})
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Template ID"
        '
        'daProjectTemplate
        '
        Me.daProjectTemplate.SelectCommand = Me.SqlSelectCommand2
        Me.daProjectTemplate.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProjectTemplate", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TemplateID", "TemplateID"), New System.Data.Common.DataColumnMapping("ProjectType", "ProjectType"), New System.Data.Common.DataColumnMapping("ProjectTypeID", "ProjectTypeID"), New System.Data.Common.DataColumnMapping("MustConfirm", "MustConfirm"), New System.Data.Common.DataColumnMapping("Priority", "Priority"), New System.Data.Common.DataColumnMapping("DateDueDays", "DateDueDays"), New System.Data.Common.DataColumnMapping("ReminderDateDays", "ReminderDateDays"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("ProjectTypeID1", "ProjectTypeID1"), New System.Data.Common.DataColumnMapping("ProjectType1", "ProjectType1"), New System.Data.Common.DataColumnMapping("Descr1", "Descr1"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT * FROM ProjectTemplate INNER JOIN ProjectType ON ProjectTemplate.ProjectType = ProjectType.ProjectType"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(2, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "Task Type"
        '
        'ddTaskType
        '
        Me.ddTaskType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddTaskType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddTaskType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.ddTaskType, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ddTaskType, System.Windows.Forms.HelpNavigator.Topic)
        Me.ddTaskType.ItemHeight = 14
        Me.ddTaskType.Location = New System.Drawing.Point(293, 127)
        Me.ddTaskType.Name = "ddTaskType"
        Me.HelpProvider1.SetShowHelp(Me.ddTaskType, True)
        Me.ddTaskType.Size = New System.Drawing.Size(482, 22)
        Me.ddTaskType.TabIndex = 4
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNotifyEmail)
        Me.GroupBox1.Controls.Add(Me.cmdNew)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.txtReminderDateDays)
        Me.GroupBox1.Controls.Add(Me.txtDateDueDays)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtDaysDueFromParentTaskClosed)
        Me.GroupBox1.Controls.Add(Me.chkMilestone)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtTemplateID)
        Me.GroupBox1.Controls.Add(Me.ddParentTask)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtActual)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtBudget)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtHours)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtHoursProjected)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.ddAssignedTo)
        Me.GroupBox1.Controls.Add(Me.chkGlobal)
        Me.GroupBox1.Controls.Add(Me.chkPublic)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ddPriority)
        Me.GroupBox1.Controls.Add(Me.chkMustConfirm)
        Me.GroupBox1.Controls.Add(Me.ddTaskType)
        Me.GroupBox1.Controls.Add(Me.lblUser)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.ddAssignedBy)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(796, 486)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Template Task"
        '
        'txtNotifyEmail
        '
        Me.txtNotifyEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.txtNotifyEmail, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNotifyEmail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotifyEmail.Location = New System.Drawing.Point(293, 263)
        Me.txtNotifyEmail.Name = "txtNotifyEmail"
        Me.txtNotifyEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtNotifyEmail, True)
        Me.txtNotifyEmail.Size = New System.Drawing.Size(484, 22)
        Me.txtNotifyEmail.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 266)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 14)
        Me.Label16.TabIndex = 123
        Me.Label16.Text = "Notify Email"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(468, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 19)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Days from start date to due date"
        Me.Label6.UseMnemonic = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 322)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(219, 14)
        Me.Label15.TabIndex = 121
        Me.Label15.Text = "Days due from parent task closed"
        '
        'txtDaysDueFromParentTaskClosed
        '
        Me.txtDaysDueFromParentTaskClosed.Location = New System.Drawing.Point(293, 319)
        Me.txtDaysDueFromParentTaskClosed.Name = "txtDaysDueFromParentTaskClosed"
        Me.txtDaysDueFromParentTaskClosed.Size = New System.Drawing.Size(91, 22)
        Me.txtDaysDueFromParentTaskClosed.TabIndex = 16
        Me.txtDaysDueFromParentTaskClosed.Text = "0"
        Me.txtDaysDueFromParentTaskClosed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMilestone
        '
        Me.chkMilestone.AutoSize = True
        Me.chkMilestone.Location = New System.Drawing.Point(296, 239)
        Me.chkMilestone.Name = "chkMilestone"
        Me.chkMilestone.Size = New System.Drawing.Size(119, 18)
        Me.chkMilestone.TabIndex = 10
        Me.chkMilestone.Text = "Milestone Task"
        Me.chkMilestone.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 294)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(193, 14)
        Me.Label13.TabIndex = 118
        Me.Label13.Text = "Parent milestone task (if any)"
        '
        'ddParentTask
        '
        Me.ddParentTask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddParentTask.FormattingEnabled = True
        Me.ddParentTask.Location = New System.Drawing.Point(293, 291)
        Me.ddParentTask.Name = "ddParentTask"
        Me.ddParentTask.Size = New System.Drawing.Size(484, 22)
        Me.ddParentTask.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 350)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 14)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Notes/Description"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(606, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 14)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "Actual"
        Me.Label8.Visible = False
        '
        'txtActual
        '
        Me.txtActual.Location = New System.Drawing.Point(660, 211)
        Me.txtActual.Name = "txtActual"
        Me.txtActual.Size = New System.Drawing.Size(96, 22)
        Me.txtActual.TabIndex = 114
        Me.txtActual.Text = "0"
        Me.txtActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtActual.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 14)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Budget"
        '
        'txtBudget
        '
        Me.txtBudget.Location = New System.Drawing.Point(293, 183)
        Me.txtBudget.Name = "txtBudget"
        Me.txtBudget.Size = New System.Drawing.Size(88, 22)
        Me.txtBudget.TabIndex = 6
        Me.txtBudget.Text = "0"
        Me.txtBudget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(390, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 14)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Hours Spent"
        Me.Label7.Visible = False
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(483, 211)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(96, 22)
        Me.txtHours.TabIndex = 110
        Me.txtHours.Text = "0"
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHours.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 14)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Hours Projected"
        '
        'txtHoursProjected
        '
        Me.txtHoursProjected.Location = New System.Drawing.Point(293, 155)
        Me.txtHoursProjected.Name = "txtHoursProjected"
        Me.txtHoursProjected.Size = New System.Drawing.Size(88, 22)
        Me.txtHoursProjected.TabIndex = 5
        Me.txtHoursProjected.Text = "0"
        Me.txtHoursProjected.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.txtNotes, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(293, 347)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(484, 104)
        Me.txtNotes.TabIndex = 17
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAssignedTo.DataSource = Me.DsUserPickList1
        Me.ddAssignedTo.DisplayMember = "Users.UserName"
        Me.ddAssignedTo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.ddAssignedTo, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ddAssignedTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.ddAssignedTo.ItemHeight = 14
        Me.ddAssignedTo.Location = New System.Drawing.Point(292, 72)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.HelpProvider1.SetShowHelp(Me.ddAssignedTo, True)
        Me.ddAssignedTo.Size = New System.Drawing.Size(483, 22)
        Me.ddAssignedTo.TabIndex = 2
        Me.ddAssignedTo.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'chkGlobal
        '
        Me.chkGlobal.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkGlobal, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.chkGlobal, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkGlobal.Location = New System.Drawing.Point(535, 239)
        Me.chkGlobal.Name = "chkGlobal"
        Me.HelpProvider1.SetShowHelp(Me.chkGlobal, True)
        Me.chkGlobal.Size = New System.Drawing.Size(98, 18)
        Me.chkGlobal.TabIndex = 12
        Me.chkGlobal.Text = "Global Task"
        '
        'chkPublic
        '
        Me.chkPublic.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkPublic, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.chkPublic, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkPublic.Location = New System.Drawing.Point(648, 239)
        Me.chkPublic.Name = "chkPublic"
        Me.HelpProvider1.SetShowHelp(Me.chkPublic, True)
        Me.chkPublic.Size = New System.Drawing.Size(62, 18)
        Me.chkPublic.TabIndex = 13
        Me.chkPublic.Text = "Public"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(4, 75)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(144, 16)
        Me.lblUser.TabIndex = 105
        Me.lblUser.Text = "Assigned To"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 16)
        Me.Label14.TabIndex = 107
        Me.Label14.Text = "Assigned By"
        '
        'ddAssignedBy
        '
        Me.ddAssignedBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAssignedBy.DataSource = Me.DsUserPickList2
        Me.ddAssignedBy.DisplayMember = "Users.UserName"
        Me.ddAssignedBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.ddAssignedBy, "06_Tasks\061_Tasks\CreateProjectTemplate.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ddAssignedBy, System.Windows.Forms.HelpNavigator.Topic)
        Me.ddAssignedBy.ItemHeight = 14
        Me.ddAssignedBy.Location = New System.Drawing.Point(293, 99)
        Me.ddAssignedBy.Name = "ddAssignedBy"
        Me.HelpProvider1.SetShowHelp(Me.ddAssignedBy, True)
        Me.ddAssignedBy.Size = New System.Drawing.Size(483, 22)
        Me.ddAssignedBy.TabIndex = 3
        Me.ddAssignedBy.ValueMember = "Users.UserNum"
        '
        'DsUserPickList2
        '
        Me.DsUserPickList2.DataSetName = "dsUserPickList"
        Me.DsUserPickList2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daUserPickList
        '
        Me.daUserPickList.DeleteCommand = Me.SqlDeleteCommand12
        Me.daUserPickList.InsertCommand = Me.SqlInsertCommand21
        Me.daUserPickList.SelectCommand = Me.SqlSelectCommand25
        Me.daUserPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Username", "Username"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum")})})
        Me.daUserPickList.UpdateCommand = Me.SqlUpdateCommand12
        '
        'SqlDeleteCommand12
        '
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_UserName OR @Original_UserName IS NULL AND UserName IS NULL)"
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Users WHERE (UserNum = @@IDENTITY)"
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName")})
        '
        'SqlSelectCommand25
        '
        Me.SqlSelectCommand25.CommandText = "SELECT UserName, UserNum FROM Users"
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand12
        '
        Me.SqlUpdateCommand12.CommandText = resources.GetString("SqlUpdateCommand12.CommandText")
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
        '
        'dgProjectTasks
        '
        Me.dgProjectTasks.Columns.Add(Me.colTemplateID)
        Me.dgProjectTasks.Columns.Add(Me.colProjectType)
        Me.dgProjectTasks.Columns.Add(Me.colProjectTypeID)
        Me.dgProjectTasks.Columns.Add(Me.colTaskType)
        Me.dgProjectTasks.Columns.Add(Me.colMustConfirm)
        Me.dgProjectTasks.Columns.Add(Me.colPriority)
        Me.dgProjectTasks.Columns.Add(Me.colDateDueDays)
        Me.dgProjectTasks.Columns.Add(Me.colReminderDateDays)
        Me.dgProjectTasks.Columns.Add(Me.colDescr)
        Me.dgProjectTasks.Columns.Add(Me.colProjectTypeID1)
        Me.dgProjectTasks.Columns.Add(Me.colProjectType1)
        Me.dgProjectTasks.Columns.Add(Me.colDescr1)
        Me.dgProjectTasks.Columns.Add(Me.colDateCreated)
        Me.dgProjectTasks.Columns.Add(Me.colDateChanged)
        Me.dgProjectTasks.DataMember = "ProjectTemplate"
        Me.dgProjectTasks.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProjectTasks.DataSource = Me.DsProjectTemplate1
        Me.dgProjectTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgProjectTasks.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgProjectTasks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProjectTasks.Location = New System.Drawing.Point(0, 0)
        Me.dgProjectTasks.Name = "dgProjectTasks"
        Me.dgProjectTasks.ReadOnly = True
        Me.dgProjectTasks.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgProjectTasks.Size = New System.Drawing.Size(796, 172)
        Me.dgProjectTasks.TabIndex = 81
        '
        'colTemplateID
        '
        Me.colTemplateID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTemplateID.Title = "TemplateID"
        Me.colTemplateID.VisibleIndex = 4
        Me.colTemplateID.Initialize("TemplateID")
        '
        'colProjectType
        '
        Me.colProjectType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectType.Title = "Project Type"
        Me.colProjectType.VisibleIndex = 5
        Me.colProjectType.Width = 241
        Me.colProjectType.Initialize("ProjectType")
        '
        'colProjectTypeID
        '
        Me.colProjectTypeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectTypeID.Title = "ProjectTypeID"
        Me.colProjectTypeID.VisibleIndex = 6
        Me.colProjectTypeID.Initialize("ProjectTypeID")
        '
        'colTaskType
        '
        Me.colTaskType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaskType.Title = "TaskType"
        Me.colTaskType.VisibleIndex = 0
        Me.colTaskType.Width = 321
        Me.colTaskType.Initialize("TaskType")
        '
        'colMustConfirm
        '
        Me.colMustConfirm.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMustConfirm.Title = "MustConfirm"
        Me.colMustConfirm.VisibleIndex = 3
        Me.colMustConfirm.Initialize("MustConfirm")
        '
        'colPriority
        '
        Me.colPriority.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPriority.Title = "Priority"
        Me.colPriority.VisibleIndex = 1
        Me.colPriority.Initialize("Priority")
        '
        'colDateDueDays
        '
        Me.colDateDueDays.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateDueDays.Title = "Date Due Days"
        Me.colDateDueDays.VisibleIndex = 7
        Me.colDateDueDays.Initialize("DateDueDays")
        '
        'colReminderDateDays
        '
        Me.colReminderDateDays.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReminderDateDays.Title = "Reminder Date Days"
        Me.colReminderDateDays.VisibleIndex = 8
        Me.colReminderDateDays.Width = 151
        Me.colReminderDateDays.Initialize("ReminderDateDays")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr.Title = "Task Title"
        Me.colDescr.VisibleIndex = 2
        Me.colDescr.Width = 390
        Me.colDescr.Initialize("Descr")
        '
        'colProjectTypeID1
        '
        Me.colProjectTypeID1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectTypeID1.Title = "ProjectTypeID1"
        Me.colProjectTypeID1.VisibleIndex = 9
        Me.colProjectTypeID1.Width = 161
        Me.colProjectTypeID1.Initialize("ProjectTypeID1")
        '
        'colProjectType1
        '
        Me.colProjectType1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectType1.Title = "ProjectType1"
        Me.colProjectType1.Visible = False
        Me.colProjectType1.VisibleIndex = 10
        Me.colProjectType1.Initialize("ProjectType1")
        '
        'colDescr1
        '
        Me.colDescr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr1.Title = "Descr1"
        Me.colDescr1.Visible = False
        Me.colDescr1.VisibleIndex = 11
        Me.colDescr1.Initialize("Descr1")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 12
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 13
        Me.colDateChanged.Initialize("DateChanged")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TemplateID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaskType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MustConfirm)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Priority)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDueDays)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReminderDateDays)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectTypeID1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectType1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.celldataRowTemplate1TemplateID.Initialize("TemplateID")
        Me.celldataRowTemplate1ProjectType.Initialize("ProjectType")
        Me.celldataRowTemplate1ProjectTypeID.Initialize("ProjectTypeID")
        Me.celldataRowTemplate1TaskType.Initialize("TaskType")
        Me.celldataRowTemplate1MustConfirm.Initialize("MustConfirm")
        Me.celldataRowTemplate1Priority.Initialize("Priority")
        Me.celldataRowTemplate1DateDueDays.Initialize("DateDueDays")
        Me.celldataRowTemplate1ReminderDateDays.Initialize("ReminderDateDays")
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        Me.celldataRowTemplate1ProjectTypeID1.Initialize("ProjectTypeID1")
        Me.celldataRowTemplate1ProjectType1.Initialize("ProjectType1")
        Me.celldataRowTemplate1Descr1.Initialize("Descr1")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TemplateID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaskType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MustConfirm)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Priority)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDueDays)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReminderDateDays)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectTypeID1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectType1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.cellColumnManagerRow1TemplateID.Initialize("TemplateID")
        Me.cellColumnManagerRow1ProjectType.Initialize("ProjectType")
        Me.cellColumnManagerRow1ProjectTypeID.Initialize("ProjectTypeID")
        Me.cellColumnManagerRow1TaskType.Initialize("TaskType")
        Me.cellColumnManagerRow1MustConfirm.Initialize("MustConfirm")
        Me.cellColumnManagerRow1Priority.Initialize("Priority")
        Me.cellColumnManagerRow1DateDueDays.Initialize("DateDueDays")
        Me.cellColumnManagerRow1ReminderDateDays.Initialize("ReminderDateDays")
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        Me.cellColumnManagerRow1ProjectTypeID1.Initialize("ProjectTypeID1")
        Me.cellColumnManagerRow1ProjectType1.Initialize("ProjectType1")
        Me.cellColumnManagerRow1Descr1.Initialize("Descr1")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 36)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgProjectTasks)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 670)
        Me.SplitContainer1.SplitterDistance = 490
        Me.SplitContainer1.TabIndex = 82
        '
        'frmProjectTemplate
        '
        Me.ClientSize = New System.Drawing.Size(801, 705)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ddProjectType)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "06_Tasks\062_Overviews\AboutProjectTemplates.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "frmProjectTemplate"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Project Templates"
        CType(Me.DsProjectTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProjectTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProjectTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ddProjectType As System.Windows.Forms.ComboBox
    Friend WithEvents txtTemplateID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkMustConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents daProjectTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsProjectTypes1 As dsProjectTypes
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents daProjectTemplate As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsProjectTemplate1 As DsProjectTemplate
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ddTaskType As System.Windows.Forms.ComboBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtDateDueDays As System.Windows.Forms.TextBox
    Friend WithEvents txtReminderDateDays As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkPublic As System.Windows.Forms.CheckBox
    Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents DsUserPickList1 As dsUserPickList
    Friend WithEvents DsUserPickList2 As dsUserPickList
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedBy As System.Windows.Forms.ComboBox
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtHoursProjected As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtActual As System.Windows.Forms.TextBox
    Friend WithEvents dgProjectTasks As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colTemplateID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaskType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMustConfirm As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPriority As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateDueDays As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReminderDateDays As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectTypeID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectType1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1TemplateID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TaskType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MustConfirm As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Priority As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateDueDays As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReminderDateDays As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectTypeID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectType1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1TemplateID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaskType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MustConfirm As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Priority As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateDueDays As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReminderDateDays As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectTypeID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectType1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label15 As Label
    Friend WithEvents txtDaysDueFromParentTaskClosed As TextBox
    Friend WithEvents chkMilestone As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ddParentTask As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtNotifyEmail As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents txtBudget As System.Windows.Forms.TextBox
End Class
