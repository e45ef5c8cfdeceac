<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProjectBrowser
    Inherits Belbenix.WC_WindowsForm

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

    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents ddUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblTimeSpan As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsProjectsAndProfiles1 As Belbenix.dsProjectsAndProfiles
    Friend WithEvents daProjects As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents ddProjectField As System.Windows.Forms.ComboBox
    Friend WithEvents txtKeyword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dgProjects As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCompleted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCompleted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotesA As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotesB As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotesC As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Expr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SoldBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateDue As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Started As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateStarted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Completed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCompleted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1NotesA As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1NotesB As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1NotesC As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Expr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SoldBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Started As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateStarted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Completed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCompleted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1NotesA As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1NotesB As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1NotesC As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ddProjectType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtProjectIDs As System.Windows.Forms.TextBox

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectBrowser))
        Me.DsProjectsAndProfiles1 = New Belbenix.dsProjectsAndProfiles()
        Me.ddProjectField = New System.Windows.Forms.ComboBox()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.lblTimeSpan = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.daProjects = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtKeyword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddStatus = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgProjects = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.colProjectType = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colProjectName = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateDue = New Xceed.Grid.DataBoundColumn()
        Me.colStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateStarted = New Xceed.Grid.DataBoundColumn()
        Me.colCompleted = New Xceed.Grid.DataBoundColumn()
        Me.colDateCompleted = New Xceed.Grid.DataBoundColumn()
        Me.colNotesA = New Xceed.Grid.DataBoundColumn()
        Me.colNotesB = New Xceed.Grid.DataBoundColumn()
        Me.colNotesC = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Started = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateStarted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Completed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCompleted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NotesA = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NotesB = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NotesC = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Completed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCompleted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NotesA = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NotesB = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NotesC = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ddProjectType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtProjectIDs = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.DsProjectsAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProjects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsProjectsAndProfiles1
        '
        Me.DsProjectsAndProfiles1.DataSetName = "dsProjectsAndProfiles"
        Me.DsProjectsAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProjectsAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddProjectField
        '
        Me.ddProjectField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProjectField.Items.AddRange(New Object() {"", "Date Due", "Date Started", "Date Completed"})
        Me.ddProjectField.Location = New System.Drawing.Point(16, 88)
        Me.ddProjectField.Name = "ddProjectField"
        Me.ddProjectField.Size = New System.Drawing.Size(160, 22)
        Me.ddProjectField.TabIndex = 1
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(137, 506)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 8
        Me.cmdSelect.Text = "Select"
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPreview.Location = New System.Drawing.Point(11, 506)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 7
        Me.cmdPreview.Text = "Preview"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(352, 24)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Select Projects to work with:"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ddUser
        '
        Me.ddUser.DataSource = Me.DsUserPickList1
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUser.ItemHeight = 14
        Me.ddUser.Location = New System.Drawing.Point(192, 128)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(160, 22)
        Me.ddUser.TabIndex = 5
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(192, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Assigned To"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(726, 128)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 29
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
        'lblTimeSpan
        '
        Me.lblTimeSpan.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeSpan.Location = New System.Drawing.Point(16, 72)
        Me.lblTimeSpan.Name = "lblTimeSpan"
        Me.lblTimeSpan.Size = New System.Drawing.Size(152, 16)
        Me.lblTimeSpan.TabIndex = 21
        Me.lblTimeSpan.Text = "Project Field"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(192, 88)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(128, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(336, 88)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(128, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "From Date"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(336, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Through Date"
        '
        'daProjects
        '
        Me.daProjects.SelectCommand = Me.SqlSelectCommand1
        Me.daProjects.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Project", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("ProjectType", "ProjectType"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("ProjectName", "ProjectName"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("Started", "Started"), New System.Data.Common.DataColumnMapping("DateStarted", "DateStarted"), New System.Data.Common.DataColumnMapping("Completed", "Completed"), New System.Data.Common.DataColumnMapping("DateCompleted", "DateCompleted"), New System.Data.Common.DataColumnMapping("NotesA", "NotesA"), New System.Data.Common.DataColumnMapping("NotesB", "NotesB"), New System.Data.Common.DataColumnMapping("NotesC", "NotesC"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ProfileID1", "ProfileID1")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'txtKeyword
        '
        Me.txtKeyword.Location = New System.Drawing.Point(358, 128)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(362, 22)
        Me.txtKeyword.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(358, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Keyword(s)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Task Status"
        '
        'ddStatus
        '
        Me.ddStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddStatus.Items.AddRange(New Object() {"Any", "Open", "Completed"})
        Me.ddStatus.Location = New System.Drawing.Point(16, 128)
        Me.ddStatus.Name = "ddStatus"
        Me.ddStatus.Size = New System.Drawing.Size(160, 22)
        Me.ddStatus.TabIndex = 4
        '
        'dgProjects
        '
        Me.dgProjects.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProjects.Columns.Add(Me.colASF)
        Me.dgProjects.Columns.Add(Me.colExpr1)
        Me.dgProjects.Columns.Add(Me.colProjectID)
        Me.dgProjects.Columns.Add(Me.colProjectType)
        Me.dgProjects.Columns.Add(Me.colProfileID)
        Me.dgProjects.Columns.Add(Me.colAssignedTo)
        Me.dgProjects.Columns.Add(Me.colSoldBy)
        Me.dgProjects.Columns.Add(Me.colProjectName)
        Me.dgProjects.Columns.Add(Me.colDescr)
        Me.dgProjects.Columns.Add(Me.colDateDue)
        Me.dgProjects.Columns.Add(Me.colStarted)
        Me.dgProjects.Columns.Add(Me.colDateStarted)
        Me.dgProjects.Columns.Add(Me.colCompleted)
        Me.dgProjects.Columns.Add(Me.colDateCompleted)
        Me.dgProjects.Columns.Add(Me.colNotesA)
        Me.dgProjects.Columns.Add(Me.colNotesB)
        Me.dgProjects.Columns.Add(Me.colNotesC)
        Me.dgProjects.Columns.Add(Me.colDateCreated)
        Me.dgProjects.Columns.Add(Me.colDateChanged)
        Me.dgProjects.Columns.Add(Me.colChangedBy)
        Me.dgProjects.ContextMenu = Me.ContextMenu2
        Me.dgProjects.DataMember = "Project"
        Me.dgProjects.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProjects.DataSource = Me.DsProjectsAndProfiles1
        Me.dgProjects.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgProjects.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProjects.Location = New System.Drawing.Point(12, 157)
        Me.dgProjects.Name = "dgProjects"
        Me.dgProjects.ReadOnly = True
        Me.dgProjects.Size = New System.Drawing.Size(738, 343)
        Me.dgProjects.TabIndex = 38
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 2
        Me.colASF.Width = 293
        Me.colASF.Initialize("ASF")
        '
        'colExpr1
        '
        Me.colExpr1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.Visible = False
        Me.colExpr1.VisibleIndex = 4
        Me.colExpr1.Initialize("Expr1")
        '
        'colProjectID
        '
        Me.colProjectID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.VisibleIndex = 3
        Me.colProjectID.Initialize("ProjectID")
        '
        'colProjectType
        '
        Me.colProjectType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectType.Title = "Project Type"
        Me.colProjectType.VisibleIndex = 5
        Me.colProjectType.Width = 186
        Me.colProjectType.Initialize("ProjectType")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 6
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.Visible = False
        Me.colAssignedTo.VisibleIndex = 7
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colSoldBy
        '
        Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 8
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colProjectName
        '
        Me.colProjectName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectName.Title = "Project Name"
        Me.colProjectName.VisibleIndex = 0
        Me.colProjectName.Width = 260
        Me.colProjectName.Initialize("ProjectName")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 9
        Me.colDescr.Width = 347
        Me.colDescr.Initialize("Descr")
        '
        'colDateDue
        '
        Me.colDateDue.FormatSpecifier = "d"
        Me.colDateDue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 1
        Me.colDateDue.Width = 113
        Me.colDateDue.Initialize("DateDue")
        '
        'colStarted
        '
        Me.colStarted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 10
        Me.colStarted.Initialize("Started")
        '
        'colDateStarted
        '
        Me.colDateStarted.FormatSpecifier = "d"
        Me.colDateStarted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 11
        Me.colDateStarted.Initialize("DateStarted")
        '
        'colCompleted
        '
        Me.colCompleted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCompleted.Title = "Completed"
        Me.colCompleted.VisibleIndex = 12
        Me.colCompleted.Initialize("Completed")
        '
        'colDateCompleted
        '
        Me.colDateCompleted.FormatSpecifier = "d"
        Me.colDateCompleted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCompleted.Title = "Date Completed"
        Me.colDateCompleted.VisibleIndex = 13
        Me.colDateCompleted.Initialize("DateCompleted")
        '
        'colNotesA
        '
        Me.colNotesA.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotesA.Title = "Notes A"
        Me.colNotesA.VisibleIndex = 14
        Me.colNotesA.Width = 292
        Me.colNotesA.Initialize("NotesA")
        '
        'colNotesB
        '
        Me.colNotesB.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotesB.Title = "Notes B"
        Me.colNotesB.VisibleIndex = 15
        Me.colNotesB.Width = 238
        Me.colNotesB.Initialize("NotesB")
        '
        'colNotesC
        '
        Me.colNotesC.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotesC.Title = "Notes C"
        Me.colNotesC.VisibleIndex = 16
        Me.colNotesC.Initialize("NotesC")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 17
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 18
        Me.colDateChanged.Width = 107
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 19
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Started)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateStarted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Completed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCompleted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NotesA)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NotesB)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NotesC)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        Me.celldataRowTemplate1Expr1.Initialize("Expr1")
        Me.celldataRowTemplate1ProjectID.Initialize("ProjectID")
        Me.celldataRowTemplate1ProjectType.Initialize("ProjectType")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        Me.celldataRowTemplate1ProjectName.Initialize("ProjectName")
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        Me.celldataRowTemplate1DateDue.Initialize("DateDue")
        Me.celldataRowTemplate1Started.Initialize("Started")
        Me.celldataRowTemplate1DateStarted.Initialize("DateStarted")
        Me.celldataRowTemplate1Completed.Initialize("Completed")
        Me.celldataRowTemplate1DateCompleted.Initialize("DateCompleted")
        Me.celldataRowTemplate1NotesA.Initialize("NotesA")
        Me.celldataRowTemplate1NotesB.Initialize("NotesB")
        Me.celldataRowTemplate1NotesC.Initialize("NotesC")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Started)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateStarted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Completed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCompleted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NotesA)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NotesB)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NotesC)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1Expr1.Initialize("Expr1")
        Me.cellColumnManagerRow1ProjectID.Initialize("ProjectID")
        Me.cellColumnManagerRow1ProjectType.Initialize("ProjectType")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
        Me.cellColumnManagerRow1ProjectName.Initialize("ProjectName")
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        Me.cellColumnManagerRow1DateDue.Initialize("DateDue")
        Me.cellColumnManagerRow1Started.Initialize("Started")
        Me.cellColumnManagerRow1DateStarted.Initialize("DateStarted")
        Me.cellColumnManagerRow1Completed.Initialize("Completed")
        Me.cellColumnManagerRow1DateCompleted.Initialize("DateCompleted")
        Me.cellColumnManagerRow1NotesA.Initialize("NotesA")
        Me.cellColumnManagerRow1NotesB.Initialize("NotesB")
        Me.cellColumnManagerRow1NotesC.Initialize("NotesC")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Project Status Web Page"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Assign Selected Project(s) to a User"
        '
        'ddProjectType
        '
        Me.ddProjectType.FormattingEnabled = True
        Me.ddProjectType.Location = New System.Drawing.Point(16, 47)
        Me.ddProjectType.Name = "ddProjectType"
        Me.ddProjectType.Size = New System.Drawing.Size(448, 22)
        Me.ddProjectType.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 14)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Project Type"
        '
        'txtProjectIDs
        '
        Me.txtProjectIDs.Location = New System.Drawing.Point(485, 62)
        Me.txtProjectIDs.Multiline = True
        Me.txtProjectIDs.Name = "txtProjectIDs"
        Me.txtProjectIDs.Size = New System.Drawing.Size(235, 48)
        Me.txtProjectIDs.TabIndex = 41
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(485, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(235, 29)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Project IDs (comma seperated list - ignores all other criteria)"
        '
        'frmProjectBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(762, 540)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtProjectIDs)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddProjectType)
        Me.Controls.Add(Me.dgProjects)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKeyword)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddUser)
        Me.Controls.Add(Me.lblTimeSpan)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.ddProjectField)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProjectBrowser"
        Me.Text = "Project Selector"
        CType(Me.DsProjectsAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
