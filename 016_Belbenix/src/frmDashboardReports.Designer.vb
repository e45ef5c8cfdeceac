<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboardReports
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsUsers1 = New Belbenix.dsUsers()
        Me.txtReportID = New System.Windows.Forms.TextBox()
        Me.txtTabName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTabPosition = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtReportPath = New System.Windows.Forms.TextBox()
        Me.cmdLookUp = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgDashboardReports = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colTabName = New Xceed.Grid.DataBoundColumn()
        Me.colTabPosition = New Xceed.Grid.DataBoundColumn()
        Me.colReportPath = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TabName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TabPosition = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportPath = New Xceed.Grid.DataCell()
        Me.DsDashboardReports1 = New Belbenix.dsDashboardReports()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TabName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TabPosition = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportPath = New Xceed.Grid.ColumnManagerCell()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daDashboardReports = New System.Data.SqlClient.SqlDataAdapter()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkWebPage = New System.Windows.Forms.CheckBox()
        Me.chkPassUsernumber = New System.Windows.Forms.CheckBox()
        Me.chkOpenInBrowser = New System.Windows.Forms.CheckBox()
        Me.grpWebPageReportOptions = New System.Windows.Forms.GroupBox()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDashboardReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDashboardReports1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWebPageReportOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddUser
        '
        Me.ddUser.DataSource = Me.DsUsers1
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddUser.FormattingEnabled = True
        Me.ddUser.Location = New System.Drawing.Point(12, 51)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(385, 22)
        Me.ddUser.TabIndex = 0
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsUsers1
        '
        Me.DsUsers1.DataSetName = "dsUsers"
        Me.DsUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtReportID
        '
        Me.txtReportID.Location = New System.Drawing.Point(594, 134)
        Me.txtReportID.Name = "txtReportID"
        Me.txtReportID.ReadOnly = True
        Me.txtReportID.Size = New System.Drawing.Size(111, 22)
        Me.txtReportID.TabIndex = 1
        '
        'txtTabName
        '
        Me.txtTabName.Location = New System.Drawing.Point(11, 134)
        Me.txtTabName.Name = "txtTabName"
        Me.txtTabName.Size = New System.Drawing.Size(385, 22)
        Me.txtTabName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(594, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Report ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tab Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(414, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Tab Position"
        '
        'txtTabPosition
        '
        Me.txtTabPosition.Location = New System.Drawing.Point(414, 134)
        Me.txtTabPosition.Name = "txtTabPosition"
        Me.txtTabPosition.Size = New System.Drawing.Size(111, 22)
        Me.txtTabPosition.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(351, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Report Path (local .rpt file location or full web page url)"
        '
        'txtReportPath
        '
        Me.txtReportPath.Location = New System.Drawing.Point(10, 176)
        Me.txtReportPath.Name = "txtReportPath"
        Me.txtReportPath.Size = New System.Drawing.Size(692, 22)
        Me.txtReportPath.TabIndex = 7
        '
        'cmdLookUp
        '
        Me.cmdLookUp.Location = New System.Drawing.Point(702, 175)
        Me.cmdLookUp.Name = "cmdLookUp"
        Me.cmdLookUp.Size = New System.Drawing.Size(36, 23)
        Me.cmdLookUp.TabIndex = 9
        Me.cmdLookUp.Text = "..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Username"
        '
        'dgDashboardReports
        '
        Me.dgDashboardReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDashboardReports.Columns.Add(Me.colID)
        Me.dgDashboardReports.Columns.Add(Me.colUserNum)
        Me.dgDashboardReports.Columns.Add(Me.colTabName)
        Me.dgDashboardReports.Columns.Add(Me.colTabPosition)
        Me.dgDashboardReports.Columns.Add(Me.colReportPath)
        Me.dgDashboardReports.DataMember = "DashboardReports"
        Me.dgDashboardReports.DataRowTemplate = Me.dataRowTemplate1
        Me.dgDashboardReports.DataSource = Me.DsDashboardReports1
        Me.dgDashboardReports.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgDashboardReports.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgDashboardReports.Location = New System.Drawing.Point(12, 314)
        Me.dgDashboardReports.Name = "dgDashboardReports"
        Me.dgDashboardReports.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgDashboardReports.Size = New System.Drawing.Size(728, 231)
        Me.dgDashboardReports.TabIndex = 11
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 4
        Me.colID.Initialize("ID")
        '
        'colUserNum
        '
        Me.colUserNum.Title = "UserNum"
        Me.colUserNum.VisibleIndex = 3
        Me.colUserNum.Initialize("UserNum")
        '
        'colTabName
        '
        Me.colTabName.Title = "Tab Name"
        Me.colTabName.VisibleIndex = 0
        Me.colTabName.Width = 280
        Me.colTabName.Initialize("TabName")
        '
        'colTabPosition
        '
        Me.colTabPosition.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colTabPosition.Title = "Tab Position"
        Me.colTabPosition.VisibleIndex = 1
        Me.colTabPosition.Width = 126
        Me.colTabPosition.Initialize("TabPosition")
        '
        'colReportPath
        '
        Me.colReportPath.Title = "Report Path"
        Me.colReportPath.VisibleIndex = 2
        Me.colReportPath.Width = 435
        Me.colReportPath.Initialize("ReportPath")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TabName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TabPosition)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportPath)
        '
        'celldataRowTemplate1ID
        '
        Me.celldataRowTemplate1ID.Initialize("ID")
        '
        'celldataRowTemplate1UserNum
        '
        Me.celldataRowTemplate1UserNum.Initialize("UserNum")
        '
        'celldataRowTemplate1TabName
        '
        Me.celldataRowTemplate1TabName.Initialize("TabName")
        '
        'celldataRowTemplate1TabPosition
        '
        Me.celldataRowTemplate1TabPosition.Initialize("TabPosition")
        '
        'celldataRowTemplate1ReportPath
        '
        Me.celldataRowTemplate1ReportPath.Initialize("ReportPath")
        '
        'DsDashboardReports1
        '
        Me.DsDashboardReports1.DataSetName = "dsDashboardReports"
        Me.DsDashboardReports1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TabName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TabPosition)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportPath)
        '
        'cellColumnManagerRow1ID
        '
        Me.cellColumnManagerRow1ID.Initialize("ID")
        '
        'cellColumnManagerRow1UserNum
        '
        Me.cellColumnManagerRow1UserNum.Initialize("UserNum")
        '
        'cellColumnManagerRow1TabName
        '
        Me.cellColumnManagerRow1TabName.Initialize("TabName")
        '
        'cellColumnManagerRow1TabPosition
        '
        Me.cellColumnManagerRow1TabPosition.Initialize("TabPosition")
        '
        'cellColumnManagerRow1ReportPath
        '
        Me.cellColumnManagerRow1ReportPath.Initialize("ReportPath")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 297)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(426, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Dashboard Reports (click on a row to select the dashboard report)"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(10, 80)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 13
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(91, 80)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(172, 80)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(253, 80)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Cancel"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 14)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Dashboard Reports"
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select * From DashboardReports"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daDashboardReports
        '
        Me.daDashboardReports.SelectCommand = Me.SqlSelectCommand1
        Me.daDashboardReports.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DashboardReports", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("TabName", "TabName"), New System.Data.Common.DataColumnMapping("TabPosition", "TabPosition"), New System.Data.Common.DataColumnMapping("ReportPath", "ReportPath")})})
        '
        'daUsers
        '
        Me.daUsers.SelectCommand = Me.SqlCommand1
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DashboardReports", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("TabName", "TabName"), New System.Data.Common.DataColumnMapping("TabPosition", "TabPosition"), New System.Data.Common.DataColumnMapping("ReportPath", "ReportPath")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "Select * From DashboardReports"
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chkWebPage
        '
        Me.chkWebPage.AutoSize = True
        Me.chkWebPage.Location = New System.Drawing.Point(11, 204)
        Me.chkWebPage.Name = "chkWebPage"
        Me.chkWebPage.Size = New System.Drawing.Size(137, 18)
        Me.chkWebPage.TabIndex = 18
        Me.chkWebPage.Text = "Web Page Report"
        Me.chkWebPage.UseVisualStyleBackColor = True
        '
        'chkPassUsernumber
        '
        Me.chkPassUsernumber.AutoSize = True
        Me.chkPassUsernumber.Location = New System.Drawing.Point(243, 21)
        Me.chkPassUsernumber.Name = "chkPassUsernumber"
        Me.chkPassUsernumber.Size = New System.Drawing.Size(224, 18)
        Me.chkPassUsernumber.TabIndex = 19
        Me.chkPassUsernumber.Text = "Pass user number to web page"
        Me.chkPassUsernumber.UseVisualStyleBackColor = True
        '
        'chkOpenInBrowser
        '
        Me.chkOpenInBrowser.AutoSize = True
        Me.chkOpenInBrowser.Location = New System.Drawing.Point(6, 21)
        Me.chkOpenInBrowser.Name = "chkOpenInBrowser"
        Me.chkOpenInBrowser.Size = New System.Drawing.Size(218, 18)
        Me.chkOpenInBrowser.TabIndex = 20
        Me.chkOpenInBrowser.Text = "Open in external web browser"
        Me.chkOpenInBrowser.UseVisualStyleBackColor = True
        '
        'grpWebPageReportOptions
        '
        Me.grpWebPageReportOptions.Controls.Add(Me.chkOpenInBrowser)
        Me.grpWebPageReportOptions.Controls.Add(Me.chkPassUsernumber)
        Me.grpWebPageReportOptions.Enabled = False
        Me.grpWebPageReportOptions.Location = New System.Drawing.Point(10, 228)
        Me.grpWebPageReportOptions.Name = "grpWebPageReportOptions"
        Me.grpWebPageReportOptions.Size = New System.Drawing.Size(488, 48)
        Me.grpWebPageReportOptions.TabIndex = 21
        Me.grpWebPageReportOptions.TabStop = False
        Me.grpWebPageReportOptions.Text = "Web Page Report Options"
        '
        'frmDashboardReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 557)
        Me.Controls.Add(Me.grpWebPageReportOptions)
        Me.Controls.Add(Me.chkWebPage)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dgDashboardReports)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdLookUp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtReportPath)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTabPosition)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTabName)
        Me.Controls.Add(Me.txtReportID)
        Me.Controls.Add(Me.ddUser)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmDashboardReports"
        Me.Opacity = 0.5R
        Me.Text = "Dashboard Reports"
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDashboardReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDashboardReports1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWebPageReportOptions.ResumeLayout(False)
        Me.grpWebPageReportOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddUser As System.Windows.Forms.ComboBox
    Friend WithEvents txtReportID As System.Windows.Forms.TextBox
    Friend WithEvents txtTabName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTabPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtReportPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUp As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgDashboardReports As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daDashboardReports As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTabName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTabPosition As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportPath As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UserNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TabName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TabPosition As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReportPath As Xceed.Grid.DataCell
    Friend WithEvents DsDashboardReports1 As Belbenix.dsDashboardReports
    Friend WithEvents cellColumnManagerRow1ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TabName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TabPosition As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReportPath As Xceed.Grid.ColumnManagerCell
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUsers1 As Belbenix.dsUsers
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkWebPage As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassUsernumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenInBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents grpWebPageReportOptions As System.Windows.Forms.GroupBox
End Class
