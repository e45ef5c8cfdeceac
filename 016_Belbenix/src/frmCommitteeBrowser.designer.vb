<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommitteeBrowser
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddProfileFields As System.Windows.Forms.ComboBox
    Friend WithEvents rdoTrue As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFalse As System.Windows.Forms.RadioButton
    Friend WithEvents ddOperator As System.Windows.Forms.ComboBox
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents daCommittee As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgCommittees As Xceed.Grid.GridControl
    Friend WithEvents colCommitteeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAffCode As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommitteeType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActive As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOnGoing As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIsPublic As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1CommitteeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AffCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CommitteeType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Name As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Active As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1OnGoing As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1StartDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EndDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1IsPublic As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetAddress1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetAddress2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetCity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetState As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetZip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1MeetZipExt As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1CommitteeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AffCode As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CommitteeType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Name As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Active As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1OnGoing As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1IsPublic As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MeetZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkIncludeDeactivatedCommittees As System.Windows.Forms.CheckBox
    Friend WithEvents DsCommittee1 As Belbenix.dsCommittee
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommitteeBrowser))
        Me.DsCommittee1 = New Belbenix.dsCommittee()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddOperator = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddProfileFields = New System.Windows.Forms.ComboBox()
        Me.rdoTrue = New System.Windows.Forms.RadioButton()
        Me.rdoFalse = New System.Windows.Forms.RadioButton()
        Me.lblRecordCount = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.daCommittee = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgCommittees = New Xceed.Grid.GridControl()
        Me.colCommitteeID = New Xceed.Grid.DataBoundColumn()
        Me.colAffCode = New Xceed.Grid.DataBoundColumn()
        Me.colCommitteeType = New Xceed.Grid.DataBoundColumn()
        Me.colName = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colActive = New Xceed.Grid.DataBoundColumn()
        Me.colOnGoing = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colMeetAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colMeetAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colMeetCity = New Xceed.Grid.DataBoundColumn()
        Me.colMeetState = New Xceed.Grid.DataBoundColumn()
        Me.colMeetZip = New Xceed.Grid.DataBoundColumn()
        Me.colMeetZipExt = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1CommitteeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AffCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommitteeType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Name = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Active = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OnGoing = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MeetZipExt = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1CommitteeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AffCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommitteeType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Name = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Active = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OnGoing = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MeetZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.chkIncludeDeactivatedCommittees = New System.Windows.Forms.CheckBox()
        CType(Me.DsCommittee1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCommittees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsCommittee1
        '
        Me.DsCommittee1.DataSetName = "dsCommittee"
        Me.DsCommittee1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommittee1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(12, 108)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 0
        Me.cmdPreview.Text = "Preview"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(140, 108)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 1
        Me.cmdSelect.Text = "Select"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(464, 24)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Find Committee Records to work with:"
        '
        'ddOperator
        '
        Me.ddOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddOperator.Items.AddRange(New Object() {"Starts With", "Contains", "Equals"})
        Me.ddOperator.Location = New System.Drawing.Point(216, 56)
        Me.ddOperator.Name = "ddOperator"
        Me.ddOperator.Size = New System.Drawing.Size(121, 22)
        Me.ddOperator.TabIndex = 20
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(352, 56)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(300, 22)
        Me.txtSearch.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Find Committees Where:"
        '
        'ddProfileFields
        '
        Me.ddProfileFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddProfileFields.Items.AddRange(New Object() {"Committee Name", "Committee Type", "Active"})
        Me.ddProfileFields.Location = New System.Drawing.Point(12, 56)
        Me.ddProfileFields.Name = "ddProfileFields"
        Me.ddProfileFields.Size = New System.Drawing.Size(196, 22)
        Me.ddProfileFields.TabIndex = 2
        '
        'rdoTrue
        '
        Me.rdoTrue.Checked = True
        Me.rdoTrue.Location = New System.Drawing.Point(352, 54)
        Me.rdoTrue.Name = "rdoTrue"
        Me.rdoTrue.Size = New System.Drawing.Size(56, 24)
        Me.rdoTrue.TabIndex = 4
        Me.rdoTrue.TabStop = True
        Me.rdoTrue.Text = "True"
        Me.rdoTrue.Visible = False
        '
        'rdoFalse
        '
        Me.rdoFalse.Location = New System.Drawing.Point(414, 54)
        Me.rdoFalse.Name = "rdoFalse"
        Me.rdoFalse.Size = New System.Drawing.Size(66, 24)
        Me.rdoFalse.TabIndex = 5
        Me.rdoFalse.Text = "False"
        Me.rdoFalse.Visible = False
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecordCount.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordCount.Location = New System.Drawing.Point(11, 489)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(304, 16)
        Me.lblRecordCount.TabIndex = 26
        Me.lblRecordCount.Text = "Committees:"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(628, 109)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 28
        '
        'daCommittee
        '
        Me.daCommittee.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCommittee.InsertCommand = Me.SqlInsertCommand1
        Me.daCommittee.SelectCommand = Me.SqlSelectCommand1
        Me.daCommittee.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Committee", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("AffCode", "AffCode"), New System.Data.Common.DataColumnMapping("CommitteeType", "CommitteeType"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("OnGoing", "OnGoing"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("MeetAddress1", "MeetAddress1"), New System.Data.Common.DataColumnMapping("MeetAddress2", "MeetAddress2"), New System.Data.Common.DataColumnMapping("MeetCity", "MeetCity"), New System.Data.Common.DataColumnMapping("MeetState", "MeetState"), New System.Data.Common.DataColumnMapping("MeetZip", "MeetZip"), New System.Data.Common.DataColumnMapping("MeetZipExt", "MeetZipExt")})})
        Me.daCommittee.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetState", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZip", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OnGoing", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OnGoing", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 50, "AffCode"), New System.Data.SqlClient.SqlParameter("@CommitteeType", System.Data.SqlDbType.NVarChar, 50, "CommitteeType"), New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 254, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 1, "Active"), New System.Data.SqlClient.SqlParameter("@OnGoing", System.Data.SqlDbType.Bit, 1, "OnGoing"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.NVarChar, 50, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@MeetAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetAddress1"), New System.Data.SqlClient.SqlParameter("@MeetAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetAddress2"), New System.Data.SqlClient.SqlParameter("@MeetCity", System.Data.SqlDbType.NVarChar, 100, "MeetCity"), New System.Data.SqlClient.SqlParameter("@MeetState", System.Data.SqlDbType.NVarChar, 50, "MeetState"), New System.Data.SqlClient.SqlParameter("@MeetZip", System.Data.SqlDbType.NVarChar, 20, "MeetZip"), New System.Data.SqlClient.SqlParameter("@MeetZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetZipExt")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 50, "AffCode"), New System.Data.SqlClient.SqlParameter("@CommitteeType", System.Data.SqlDbType.NVarChar, 50, "CommitteeType"), New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 254, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 1, "Active"), New System.Data.SqlClient.SqlParameter("@OnGoing", System.Data.SqlDbType.Bit, 1, "OnGoing"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.NVarChar, 50, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@MeetAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetAddress1"), New System.Data.SqlClient.SqlParameter("@MeetAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetAddress2"), New System.Data.SqlClient.SqlParameter("@MeetCity", System.Data.SqlDbType.NVarChar, 100, "MeetCity"), New System.Data.SqlClient.SqlParameter("@MeetState", System.Data.SqlDbType.NVarChar, 50, "MeetState"), New System.Data.SqlClient.SqlParameter("@MeetZip", System.Data.SqlDbType.NVarChar, 20, "MeetZip"), New System.Data.SqlClient.SqlParameter("@MeetZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetZipExt"), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetState", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZip", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OnGoing", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OnGoing", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID")})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dgCommittees
        '
        Me.dgCommittees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCommittees.Columns.Add(Me.colCommitteeID)
        Me.dgCommittees.Columns.Add(Me.colAffCode)
        Me.dgCommittees.Columns.Add(Me.colCommitteeType)
        Me.dgCommittees.Columns.Add(Me.colName)
        Me.dgCommittees.Columns.Add(Me.colDescr)
        Me.dgCommittees.Columns.Add(Me.colActive)
        Me.dgCommittees.Columns.Add(Me.colOnGoing)
        Me.dgCommittees.Columns.Add(Me.colStartDate)
        Me.dgCommittees.Columns.Add(Me.colEndDate)
        Me.dgCommittees.Columns.Add(Me.colDateCreated)
        Me.dgCommittees.Columns.Add(Me.colDateChanged)
        Me.dgCommittees.Columns.Add(Me.colChangedBy)
        Me.dgCommittees.Columns.Add(Me.colAssignedTo)
        Me.dgCommittees.Columns.Add(Me.colNotes)
        Me.dgCommittees.Columns.Add(Me.colIsPublic)
        Me.dgCommittees.Columns.Add(Me.colMeetAddress1)
        Me.dgCommittees.Columns.Add(Me.colMeetAddress2)
        Me.dgCommittees.Columns.Add(Me.colMeetCity)
        Me.dgCommittees.Columns.Add(Me.colMeetState)
        Me.dgCommittees.Columns.Add(Me.colMeetZip)
        Me.dgCommittees.Columns.Add(Me.colMeetZipExt)
        Me.dgCommittees.DataMember = "Committee"
        Me.dgCommittees.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCommittees.DataSource = Me.DsCommittee1
        Me.dgCommittees.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCommittees.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCommittees.Location = New System.Drawing.Point(12, 138)
        Me.dgCommittees.Name = "dgCommittees"
        Me.dgCommittees.ReadOnly = True
        Me.dgCommittees.Size = New System.Drawing.Size(640, 348)
        Me.dgCommittees.TabIndex = 29
        '
        'colCommitteeID
        '
        Me.colCommitteeID.SortDirection = CType(0, Short)
        Me.colCommitteeID.Title = "CommitteeID"
        Me.colCommitteeID.VisibleIndex = 3
        Me.colCommitteeID.Initialize("CommitteeID")
        '
        'colAffCode
        '
        Me.colAffCode.SortDirection = CType(0, Short)
        Me.colAffCode.Title = "Affiliation Code"
        Me.colAffCode.VisibleIndex = 2
        Me.colAffCode.Width = 128
        Me.colAffCode.Initialize("AffCode")
        '
        'colCommitteeType
        '
        Me.colCommitteeType.SortDirection = CType(0, Short)
        Me.colCommitteeType.Title = "Committee Type"
        Me.colCommitteeType.VisibleIndex = 1
        Me.colCommitteeType.Width = 265
        Me.colCommitteeType.Initialize("CommitteeType")
        '
        'colName
        '
        Me.colName.SortDirection = CType(0, Short)
        Me.colName.Title = "Name"
        Me.colName.VisibleIndex = 0
        Me.colName.Width = 326
        Me.colName.Initialize("Name")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = CType(0, Short)
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 305
        Me.colDescr.Initialize("Descr")
        '
        'colActive
        '
        Me.colActive.SortDirection = CType(0, Short)
        Me.colActive.Title = "Active"
        Me.colActive.VisibleIndex = 5
        Me.colActive.Initialize("Active")
        '
        'colOnGoing
        '
        Me.colOnGoing.SortDirection = CType(0, Short)
        Me.colOnGoing.Title = "On Going"
        Me.colOnGoing.VisibleIndex = 6
        Me.colOnGoing.Initialize("OnGoing")
        '
        'colStartDate
        '
        Me.colStartDate.FormatSpecifier = "d"
        Me.colStartDate.SortDirection = CType(0, Short)
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 7
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.FormatSpecifier = "d"
        Me.colEndDate.SortDirection = CType(0, Short)
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 8
        Me.colEndDate.Initialize("EndDate")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = CType(0, Short)
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 9
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = CType(0, Short)
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 10
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = CType(0, Short)
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 11
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.SortDirection = CType(0, Short)
        Me.colAssignedTo.Title = "Assigned To"
        Me.colAssignedTo.VisibleIndex = 12
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colNotes
        '
        Me.colNotes.SortDirection = CType(0, Short)
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 13
        Me.colNotes.Width = 321
        Me.colNotes.Initialize("Notes")
        '
        'colIsPublic
        '
        Me.colIsPublic.SortDirection = CType(0, Short)
        Me.colIsPublic.Title = "Is Public"
        Me.colIsPublic.VisibleIndex = 14
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colMeetAddress1
        '
        Me.colMeetAddress1.SortDirection = CType(0, Short)
        Me.colMeetAddress1.Title = "Meeting Address1"
        Me.colMeetAddress1.VisibleIndex = 15
        Me.colMeetAddress1.Width = 197
        Me.colMeetAddress1.Initialize("MeetAddress1")
        '
        'colMeetAddress2
        '
        Me.colMeetAddress2.SortDirection = CType(0, Short)
        Me.colMeetAddress2.Title = "Meeting Address2"
        Me.colMeetAddress2.VisibleIndex = 16
        Me.colMeetAddress2.Width = 210
        Me.colMeetAddress2.Initialize("MeetAddress2")
        '
        'colMeetCity
        '
        Me.colMeetCity.SortDirection = CType(0, Short)
        Me.colMeetCity.Title = "Meeting City"
        Me.colMeetCity.VisibleIndex = 17
        Me.colMeetCity.Width = 196
        Me.colMeetCity.Initialize("MeetCity")
        '
        'colMeetState
        '
        Me.colMeetState.SortDirection = CType(0, Short)
        Me.colMeetState.Title = "Meeting State"
        Me.colMeetState.VisibleIndex = 18
        Me.colMeetState.Width = 184
        Me.colMeetState.Initialize("MeetState")
        '
        'colMeetZip
        '
        Me.colMeetZip.SortDirection = CType(0, Short)
        Me.colMeetZip.Title = "Meeting Zip"
        Me.colMeetZip.VisibleIndex = 19
        Me.colMeetZip.Width = 163
        Me.colMeetZip.Initialize("MeetZip")
        '
        'colMeetZipExt
        '
        Me.colMeetZipExt.SortDirection = CType(0, Short)
        Me.colMeetZipExt.Title = "Meeting ZipExt"
        Me.colMeetZipExt.VisibleIndex = 20
        Me.colMeetZipExt.Width = 180
        Me.colMeetZipExt.Initialize("MeetZipExt")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommitteeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AffCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommitteeType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Name)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Active)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OnGoing)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsPublic)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MeetZipExt)
        '
        'celldataRowTemplate1CommitteeID
        '
        Me.celldataRowTemplate1CommitteeID.Initialize("CommitteeID")
        '
        'celldataRowTemplate1AffCode
        '
        Me.celldataRowTemplate1AffCode.Initialize("AffCode")
        '
        'celldataRowTemplate1CommitteeType
        '
        Me.celldataRowTemplate1CommitteeType.Initialize("CommitteeType")
        '
        'celldataRowTemplate1Name
        '
        Me.celldataRowTemplate1Name.Initialize("Name")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1Active
        '
        Me.celldataRowTemplate1Active.Initialize("Active")
        '
        'celldataRowTemplate1OnGoing
        '
        Me.celldataRowTemplate1OnGoing.Initialize("OnGoing")
        '
        'celldataRowTemplate1StartDate
        '
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        '
        'celldataRowTemplate1EndDate
        '
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        '
        'celldataRowTemplate1IsPublic
        '
        Me.celldataRowTemplate1IsPublic.Initialize("IsPublic")
        '
        'celldataRowTemplate1MeetAddress1
        '
        Me.celldataRowTemplate1MeetAddress1.Initialize("MeetAddress1")
        '
        'celldataRowTemplate1MeetAddress2
        '
        Me.celldataRowTemplate1MeetAddress2.Initialize("MeetAddress2")
        '
        'celldataRowTemplate1MeetCity
        '
        Me.celldataRowTemplate1MeetCity.Initialize("MeetCity")
        '
        'celldataRowTemplate1MeetState
        '
        Me.celldataRowTemplate1MeetState.Initialize("MeetState")
        '
        'celldataRowTemplate1MeetZip
        '
        Me.celldataRowTemplate1MeetZip.Initialize("MeetZip")
        '
        'celldataRowTemplate1MeetZipExt
        '
        Me.celldataRowTemplate1MeetZipExt.Initialize("MeetZipExt")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommitteeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AffCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommitteeType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Name)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Active)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OnGoing)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsPublic)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MeetZipExt)
        '
        'cellColumnManagerRow1CommitteeID
        '
        Me.cellColumnManagerRow1CommitteeID.Initialize("CommitteeID")
        '
        'cellColumnManagerRow1AffCode
        '
        Me.cellColumnManagerRow1AffCode.Initialize("AffCode")
        '
        'cellColumnManagerRow1CommitteeType
        '
        Me.cellColumnManagerRow1CommitteeType.Initialize("CommitteeType")
        '
        'cellColumnManagerRow1Name
        '
        Me.cellColumnManagerRow1Name.Initialize("Name")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1Active
        '
        Me.cellColumnManagerRow1Active.Initialize("Active")
        '
        'cellColumnManagerRow1OnGoing
        '
        Me.cellColumnManagerRow1OnGoing.Initialize("OnGoing")
        '
        'cellColumnManagerRow1StartDate
        '
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        '
        'cellColumnManagerRow1EndDate
        '
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        '
        'cellColumnManagerRow1IsPublic
        '
        Me.cellColumnManagerRow1IsPublic.Initialize("IsPublic")
        '
        'cellColumnManagerRow1MeetAddress1
        '
        Me.cellColumnManagerRow1MeetAddress1.Initialize("MeetAddress1")
        '
        'cellColumnManagerRow1MeetAddress2
        '
        Me.cellColumnManagerRow1MeetAddress2.Initialize("MeetAddress2")
        '
        'cellColumnManagerRow1MeetCity
        '
        Me.cellColumnManagerRow1MeetCity.Initialize("MeetCity")
        '
        'cellColumnManagerRow1MeetState
        '
        Me.cellColumnManagerRow1MeetState.Initialize("MeetState")
        '
        'cellColumnManagerRow1MeetZip
        '
        Me.cellColumnManagerRow1MeetZip.Initialize("MeetZip")
        '
        'cellColumnManagerRow1MeetZipExt
        '
        Me.cellColumnManagerRow1MeetZipExt.Initialize("MeetZipExt")
        '
        'chkIncludeDeactivatedCommittees
        '
        Me.chkIncludeDeactivatedCommittees.AutoSize = True
        Me.chkIncludeDeactivatedCommittees.Location = New System.Drawing.Point(12, 84)
        Me.chkIncludeDeactivatedCommittees.Name = "chkIncludeDeactivatedCommittees"
        Me.chkIncludeDeactivatedCommittees.Size = New System.Drawing.Size(230, 18)
        Me.chkIncludeDeactivatedCommittees.TabIndex = 30
        Me.chkIncludeDeactivatedCommittees.Text = "Include Deactivated Committees"
        Me.chkIncludeDeactivatedCommittees.UseVisualStyleBackColor = True
        '
        'frmCommitteeBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(664, 514)
        Me.Controls.Add(Me.chkIncludeDeactivatedCommittees)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.dgCommittees)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.ddProfileFields)
        Me.Controls.Add(Me.ddOperator)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rdoTrue)
        Me.Controls.Add(Me.rdoFalse)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCommitteeBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Committee Selector"
        CType(Me.DsCommittee1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCommittees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
