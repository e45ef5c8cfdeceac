<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainReferrals
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainReferrals))
        Me.dgReferrals = New Xceed.Grid.GridControl()
        Me.colReferralID = New Xceed.Grid.DataBoundColumn()
        Me.colReferralType = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colReferralDate = New Xceed.Grid.DataBoundColumn()
        Me.colReferralNotes = New Xceed.Grid.DataBoundColumn()
        Me.colReferralCount = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate12 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate12ReferralID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12ReferralType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12UserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12ReferralDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12ReferralNotes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate12ReferralCount = New Xceed.Grid.DataCell()
        Me.DsReferrals1 = New Belbenix.dsReferrals()
        Me.GroupByRow17 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow15 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow15ReferralID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15ReferralType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15ReferralDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15ReferralNotes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow15ReferralCount = New Xceed.Grid.ColumnManagerCell()
        Me.daReferrals = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.cmdReferralReport = New System.Windows.Forms.Button()
        Me.cmdNewReferral = New System.Windows.Forms.Button()
        Me.cmdExcelReferrals = New System.Windows.Forms.Button()
        Me.cmdReferralDetails = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.dteReferralEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteReferralStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTotalReferrals = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.dgReferrals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsReferrals1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgReferrals
        '
        Me.dgReferrals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgReferrals.Columns.Add(Me.colReferralID)
        Me.dgReferrals.Columns.Add(Me.colReferralType)
        Me.dgReferrals.Columns.Add(Me.colUserName)
        Me.dgReferrals.Columns.Add(Me.colProfileID)
        Me.dgReferrals.Columns.Add(Me.colReferralDate)
        Me.dgReferrals.Columns.Add(Me.colReferralNotes)
        Me.dgReferrals.Columns.Add(Me.colReferralCount)
        Me.dgReferrals.DataMember = "MemberReferrals"
        Me.dgReferrals.DataRowTemplate = Me.dataRowTemplate12
        Me.dgReferrals.DataSource = Me.DsReferrals1
        Me.dgReferrals.FixedHeaderRows.Add(Me.GroupByRow17)
        Me.dgReferrals.FixedHeaderRows.Add(Me.ColumnManagerRow15)
        Me.dgReferrals.Location = New System.Drawing.Point(3, 102)
        Me.dgReferrals.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgReferrals.Name = "dgReferrals"
        Me.dgReferrals.ReadOnly = True
        Me.dgReferrals.Size = New System.Drawing.Size(492, 319)
        Me.dgReferrals.TabIndex = 49
        '
        'colReferralID
        '
        Me.colReferralID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferralID.Title = "Referral ID"
        Me.colReferralID.VisibleIndex = 3
        Me.colReferralID.Initialize("ReferralID")
        '
        'colReferralType
        '
        Me.colReferralType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferralType.Title = "Referral Type"
        Me.colReferralType.VisibleIndex = 1
        Me.colReferralType.Width = 200
        Me.colReferralType.Initialize("ReferralType")
        '
        'colUserName
        '
        Me.colUserName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUserName.Title = "User Name"
        Me.colUserName.Visible = False
        Me.colUserName.VisibleIndex = 4
        Me.colUserName.Initialize("UserName")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 5
        Me.colProfileID.Initialize("ProfileID")
        '
        'colReferralDate
        '
        Me.colReferralDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferralDate.Title = "Referral Date"
        Me.colReferralDate.VisibleIndex = 0
        Me.colReferralDate.Width = 108
        Me.colReferralDate.Initialize("ReferralDate")
        '
        'colReferralNotes
        '
        Me.colReferralNotes.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferralNotes.Title = "Notes"
        Me.colReferralNotes.VisibleIndex = 6
        Me.colReferralNotes.Width = 268
        Me.colReferralNotes.Initialize("ReferralNotes")
        '
        'colReferralCount
        '
        Me.colReferralCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferralCount.Title = "Referral Count"
        Me.colReferralCount.VisibleIndex = 2
        Me.colReferralCount.Width = 131
        Me.colReferralCount.Initialize("ReferralCount")
        '
        'dataRowTemplate12
        '
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ReferralID)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ReferralType)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12UserName)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ProfileID)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ReferralDate)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ReferralNotes)
        Me.dataRowTemplate12.Cells.Add(Me.celldataRowTemplate12ReferralCount)
        Me.celldataRowTemplate12ReferralID.Initialize("ReferralID")
        Me.celldataRowTemplate12ReferralType.Initialize("ReferralType")
        Me.celldataRowTemplate12UserName.Initialize("UserName")
        Me.celldataRowTemplate12ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate12ReferralDate.Initialize("ReferralDate")
        Me.celldataRowTemplate12ReferralNotes.Initialize("ReferralNotes")
        Me.celldataRowTemplate12ReferralCount.Initialize("ReferralCount")
        '
        'DsReferrals1
        '
        Me.DsReferrals1.DataSetName = "dsReferrals"
        Me.DsReferrals1.EnforceConstraints = False
        Me.DsReferrals1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsReferrals1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow17
        '
        Me.GroupByRow17.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow15
        '
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ReferralID)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ReferralType)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15UserName)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ProfileID)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ReferralDate)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ReferralNotes)
        Me.ColumnManagerRow15.Cells.Add(Me.cellColumnManagerRow15ReferralCount)
        Me.cellColumnManagerRow15ReferralID.Initialize("ReferralID")
        Me.cellColumnManagerRow15ReferralType.Initialize("ReferralType")
        Me.cellColumnManagerRow15UserName.Initialize("UserName")
        Me.cellColumnManagerRow15ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow15ReferralDate.Initialize("ReferralDate")
        Me.cellColumnManagerRow15ReferralNotes.Initialize("ReferralNotes")
        Me.cellColumnManagerRow15ReferralCount.Initialize("ReferralCount")
        '
        'daReferrals
        '
        Me.daReferrals.DeleteCommand = Me.SqlDeleteCommand6
        Me.daReferrals.InsertCommand = Me.SqlInsertCommand8
        Me.daReferrals.SelectCommand = Me.SqlSelectCommand9
        Me.daReferrals.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "MemberReferrals", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ReferralID", "ReferralID"), New System.Data.Common.DataColumnMapping("ReferralType", "ReferralType"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ReferralDate", "ReferralDate"), New System.Data.Common.DataColumnMapping("ReferralNotes", "ReferralNotes")})})
        Me.daReferrals.UpdateCommand = Me.SqlUpdateCommand6
        '
        'SqlDeleteCommand6
        '
        Me.SqlDeleteCommand6.CommandText = resources.GetString("SqlDeleteCommand6.CommandText")
        Me.SqlDeleteCommand6.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ReferralID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralNotes", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralNotes", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand8
        '
        Me.SqlInsertCommand8.CommandText = resources.GetString("SqlInsertCommand8.CommandText")
        Me.SqlInsertCommand8.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ReferralType", System.Data.SqlDbType.NVarChar, 100, "ReferralType"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@ReferralDate", System.Data.SqlDbType.DateTime, 8, "ReferralDate"), New System.Data.SqlClient.SqlParameter("@ReferralNotes", System.Data.SqlDbType.NVarChar, 1000, "ReferralNotes")})
        '
        'SqlSelectCommand9
        '
        Me.SqlSelectCommand9.CommandText = "SELECT ReferralID, ReferralType, UserName, ProfileID, ReferralDate, ReferralNotes" & _
    " FROM MemberReferrals"
        '
        'SqlUpdateCommand6
        '
        Me.SqlUpdateCommand6.CommandText = resources.GetString("SqlUpdateCommand6.CommandText")
        Me.SqlUpdateCommand6.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ReferralType", System.Data.SqlDbType.NVarChar, 100, "ReferralType"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@ReferralDate", System.Data.SqlDbType.DateTime, 8, "ReferralDate"), New System.Data.SqlClient.SqlParameter("@ReferralNotes", System.Data.SqlDbType.NVarChar, 1000, "ReferralNotes"), New System.Data.SqlClient.SqlParameter("@Original_ReferralID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralNotes", System.Data.SqlDbType.NVarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralNotes", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ReferralType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReferralType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ReferralID", System.Data.SqlDbType.Int, 4, "ReferralID")})
        '
        'cmdReferralReport
        '
        Me.cmdReferralReport.AutoSize = True
        Me.cmdReferralReport.Location = New System.Drawing.Point(347, 0)
        Me.cmdReferralReport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.cmdReferralReport.Name = "cmdReferralReport"
        Me.cmdReferralReport.Size = New System.Drawing.Size(90, 23)
        Me.cmdReferralReport.TabIndex = 48
        Me.cmdReferralReport.Text = "Referral Report"
        '
        'cmdNewReferral
        '
        Me.cmdNewReferral.AutoSize = True
        Me.cmdNewReferral.Location = New System.Drawing.Point(253, 0)
        Me.cmdNewReferral.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.cmdNewReferral.Name = "cmdNewReferral"
        Me.cmdNewReferral.Size = New System.Drawing.Size(90, 23)
        Me.cmdNewReferral.TabIndex = 47
        Me.cmdNewReferral.Text = "New Referral"
        '
        'cmdExcelReferrals
        '
        Me.cmdExcelReferrals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelReferrals.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelReferrals.Image = CType(resources.GetObject("cmdExcelReferrals.Image"), System.Drawing.Image)
        Me.cmdExcelReferrals.Location = New System.Drawing.Point(477, 77)
        Me.cmdExcelReferrals.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelReferrals.Name = "cmdExcelReferrals"
        Me.cmdExcelReferrals.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelReferrals.TabIndex = 46
        '
        'cmdReferralDetails
        '
        Me.cmdReferralDetails.AutoSize = True
        Me.cmdReferralDetails.Location = New System.Drawing.Point(117, 0)
        Me.cmdReferralDetails.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.cmdReferralDetails.Name = "cmdReferralDetails"
        Me.cmdReferralDetails.Size = New System.Drawing.Size(132, 23)
        Me.cmdReferralDetails.TabIndex = 45
        Me.cmdReferralDetails.Text = "View Referral Details"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 56)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 44
        Me.Label33.Text = "Through"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteReferralEndDate
        '
        Me.dteReferralEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteReferralEndDate.Location = New System.Drawing.Point(3, 0)
        Me.dteReferralEndDate.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.dteReferralEndDate.Name = "dteReferralEndDate"
        Me.dteReferralEndDate.Size = New System.Drawing.Size(109, 20)
        Me.dteReferralEndDate.TabIndex = 43
        '
        'dteReferralStartDate
        '
        Me.dteReferralStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteReferralStartDate.Location = New System.Drawing.Point(3, 34)
        Me.dteReferralStartDate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dteReferralStartDate.Name = "dteReferralStartDate"
        Me.dteReferralStartDate.Size = New System.Drawing.Size(109, 20)
        Me.dteReferralStartDate.TabIndex = 42
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1, 8)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "MEMBER'S REFERRALS:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(285, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Total Referrals:"
        Me.Label13.Visible = False
        '
        'txtTotalReferrals
        '
        Me.txtTotalReferrals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalReferrals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalReferrals.Location = New System.Drawing.Point(369, 8)
        Me.txtTotalReferrals.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTotalReferrals.Name = "txtTotalReferrals"
        Me.txtTotalReferrals.ReadOnly = True
        Me.txtTotalReferrals.Size = New System.Drawing.Size(126, 20)
        Me.txtTotalReferrals.TabIndex = 41
        Me.txtTotalReferrals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.dteReferralEndDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdReferralDetails)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdNewReferral)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdReferralReport)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 73)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(500, 26)
        Me.FlowLayoutPanel1.TabIndex = 50
        '
        'frmProfilesMainReferrals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 433)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgReferrals)
        Me.Controls.Add(Me.cmdExcelReferrals)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.dteReferralStartDate)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTotalReferrals)
        Me.Name = "frmProfilesMainReferrals"
        Me.Text = "frmProfilesMainReferrals"
        CType(Me.dgReferrals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsReferrals1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgReferrals As Xceed.Grid.GridControl
    Friend WithEvents colReferralID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferralType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferralDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferralNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReferralCount As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate12 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate12ReferralID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12ReferralType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12UserName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12ReferralDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12ReferralNotes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate12ReferralCount As Xceed.Grid.DataCell
    Friend WithEvents DsReferrals1 As Belbenix.dsReferrals
    Friend WithEvents GroupByRow17 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow15 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow15ReferralID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15ReferralType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15UserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15ReferralDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15ReferralNotes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow15ReferralCount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents daReferrals As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand8 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdReferralReport As System.Windows.Forms.Button
    Friend WithEvents cmdNewReferral As System.Windows.Forms.Button
    Friend WithEvents cmdExcelReferrals As System.Windows.Forms.Button
    Friend WithEvents cmdReferralDetails As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents dteReferralEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteReferralStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTotalReferrals As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
