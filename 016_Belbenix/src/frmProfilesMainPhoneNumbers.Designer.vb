<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainPhoneNumbers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainPhoneNumbers))
        Me.DsInheritProfile2 = New Belbenix.dsInheritProfile()
        Me.dgPhoneNumbers = New Xceed.Grid.GridControl()
        Me.colProfilePhoneID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPhone = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneType = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.mnuPhone = New System.Windows.Forms.ContextMenu()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate9ProfilePhoneID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9PhoneType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate9DateChanged = New Xceed.Grid.DataCell()
        Me.DsProfilePhone1 = New Belbenix.dsProfilePhone()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow12ProfilePhoneID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12PhoneType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow12DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daProfilePhone = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdSaveInheritChanges = New System.Windows.Forms.Button()
        Me.ddInheritPhone = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmdExcelPhoneNumbers = New System.Windows.Forms.Button()
        Me.daInheritProfile = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.lblPhoneNumbersTitle = New System.Windows.Forms.Label()
        CType(Me.DsInheritProfile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgPhoneNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfilePhone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'DsInheritProfile2
        '
        Me.DsInheritProfile2.DataSetName = "dsInheritProfile"
        Me.DsInheritProfile2.EnforceConstraints = False
        Me.DsInheritProfile2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInheritProfile2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dgPhoneNumbers
        '
        Me.dgPhoneNumbers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgPhoneNumbers.Columns.Add(Me.colProfilePhoneID)
        Me.dgPhoneNumbers.Columns.Add(Me.colProfileID)
        Me.dgPhoneNumbers.Columns.Add(Me.colPhone)
        Me.dgPhoneNumbers.Columns.Add(Me.colPhoneType)
        Me.dgPhoneNumbers.Columns.Add(Me.colDescr)
        Me.dgPhoneNumbers.Columns.Add(Me.colDateCreated)
        Me.dgPhoneNumbers.Columns.Add(Me.colDateChanged)
        Me.dgPhoneNumbers.ContextMenu = Me.mnuPhone
        Me.dgPhoneNumbers.DataMember = "ProfilePhone"
        Me.dgPhoneNumbers.DataRowTemplate = Me.DataRow1
        Me.dgPhoneNumbers.DataSource = Me.DsProfilePhone1
        Me.dgPhoneNumbers.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPhoneNumbers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPhoneNumbers.Location = New System.Drawing.Point(1, 34)
        Me.dgPhoneNumbers.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgPhoneNumbers.Name = "dgPhoneNumbers"
        Me.dgPhoneNumbers.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgPhoneNumbers.Size = New System.Drawing.Size(569, 282)
        Me.dgPhoneNumbers.TabIndex = 36
        '
        'colProfilePhoneID
        '
        Me.colProfilePhoneID.Title = "ProfilePhoneID"
        Me.colProfilePhoneID.Visible = False
        Me.colProfilePhoneID.VisibleIndex = 6
        Me.colProfilePhoneID.Initialize("ProfilePhoneID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 5
        Me.colProfileID.Initialize("ProfileID")
        '
        'colPhone
        '
        Me.colPhone.Title = "Phone Number"
        Me.colPhone.VisibleIndex = 1
        Me.colPhone.Width = 153
        Me.colPhone.Initialize("Phone")
        '
        'colPhoneType
        '
        Me.colPhoneType.Title = "Phone Type"
        Me.colPhoneType.VisibleIndex = 0
        Me.colPhoneType.Width = 219
        Me.colPhoneType.Initialize("PhoneType")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 2
        Me.colDescr.Width = 342
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 3
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 4
        Me.colDateChanged.Initialize("DateChanged")
        '
        'mnuPhone
        '
        Me.mnuPhone.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem41, Me.MenuItem42, Me.MenuItem44, Me.MenuItem43})
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 0
        Me.MenuItem41.Text = "New Phone Number"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 1
        Me.MenuItem42.Text = "Delete Phone Number"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 2
        Me.MenuItem44.Text = "-"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 3
        Me.MenuItem43.Text = "Save Changes"
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9ProfilePhoneID)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9ProfileID)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9Phone)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9PhoneType)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9Descr)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9DateCreated)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate9DateChanged)
        '
        'celldataRowTemplate9ProfilePhoneID
        '
        Me.celldataRowTemplate9ProfilePhoneID.Initialize("ProfilePhoneID")
        '
        'celldataRowTemplate9ProfileID
        '
        Me.celldataRowTemplate9ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate9Phone
        '
        Me.celldataRowTemplate9Phone.Initialize("Phone")
        '
        'celldataRowTemplate9PhoneType
        '
        Me.celldataRowTemplate9PhoneType.Initialize("PhoneType")
        '
        'celldataRowTemplate9Descr
        '
        Me.celldataRowTemplate9Descr.Initialize("Descr")
        '
        'celldataRowTemplate9DateCreated
        '
        Me.celldataRowTemplate9DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate9DateChanged
        '
        Me.celldataRowTemplate9DateChanged.Initialize("DateChanged")
        '
        'DsProfilePhone1
        '
        Me.DsProfilePhone1.DataSetName = "dsProfilePhone"
        Me.DsProfilePhone1.EnforceConstraints = False
        Me.DsProfilePhone1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfilePhone1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12ProfilePhoneID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12Phone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12PhoneType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow12DateChanged)
        '
        'cellColumnManagerRow12ProfilePhoneID
        '
        Me.cellColumnManagerRow12ProfilePhoneID.Initialize("ProfilePhoneID")
        '
        'cellColumnManagerRow12ProfileID
        '
        Me.cellColumnManagerRow12ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow12Phone
        '
        Me.cellColumnManagerRow12Phone.Initialize("Phone")
        '
        'cellColumnManagerRow12PhoneType
        '
        Me.cellColumnManagerRow12PhoneType.Initialize("PhoneType")
        '
        'cellColumnManagerRow12Descr
        '
        Me.cellColumnManagerRow12Descr.Initialize("Descr")
        '
        'cellColumnManagerRow12DateCreated
        '
        Me.cellColumnManagerRow12DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow12DateChanged
        '
        Me.cellColumnManagerRow12DateChanged.Initialize("DateChanged")
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daProfilePhone
        '
        Me.daProfilePhone.DeleteCommand = Me.SqlDeleteCommand15
        Me.daProfilePhone.InsertCommand = Me.SqlInsertCommand5
        Me.daProfilePhone.SelectCommand = Me.SqlSelectCommand5
        Me.daProfilePhone.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProfilePhone", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfilePhoneID", "ProfilePhoneID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("PhoneType", "PhoneType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daProfilePhone.UpdateCommand = Me.SqlUpdateCommand15
        '
        'SqlDeleteCommand15
        '
        Me.SqlDeleteCommand15.CommandText = resources.GetString("SqlDeleteCommand15.CommandText")
        Me.SqlDeleteCommand15.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand15.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ProfilePhoneID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfilePhoneID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PhoneType", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand5
        '
        Me.SqlInsertCommand5.CommandText = resources.GetString("SqlInsertCommand5.CommandText")
        Me.SqlInsertCommand5.Connection = Me.SqlConnection1
        Me.SqlInsertCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@PhoneType", System.Data.SqlDbType.NVarChar, 254, "PhoneType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT ProfilePhoneID, ProfileID, Phone, PhoneType, Descr, DateCreated, DateChan" & _
    "ged FROM ProfilePhone"
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand15
        '
        Me.SqlUpdateCommand15.CommandText = resources.GetString("SqlUpdateCommand15.CommandText")
        Me.SqlUpdateCommand15.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand15.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 50, "Phone"), New System.Data.SqlClient.SqlParameter("@PhoneType", System.Data.SqlDbType.NVarChar, 254, "PhoneType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_ProfilePhoneID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfilePhoneID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Phone", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Phone", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PhoneType", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ProfilePhoneID", System.Data.SqlDbType.Int, 4, "ProfilePhoneID")})
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.Controls.Add(Me.cmdSaveInheritChanges)
        Me.GroupBox3.Controls.Add(Me.ddInheritPhone)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 322)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(581, 78)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Default Phone/Fax Inheritance"
        '
        'cmdSaveInheritChanges
        '
        Me.cmdSaveInheritChanges.AutoSize = True
        Me.cmdSaveInheritChanges.Location = New System.Drawing.Point(424, 36)
        Me.cmdSaveInheritChanges.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSaveInheritChanges.Name = "cmdSaveInheritChanges"
        Me.cmdSaveInheritChanges.Size = New System.Drawing.Size(153, 23)
        Me.cmdSaveInheritChanges.TabIndex = 3
        Me.cmdSaveInheritChanges.Text = "Save Phone Inherit Changes"
        Me.cmdSaveInheritChanges.UseVisualStyleBackColor = True
        Me.cmdSaveInheritChanges.Visible = False
        '
        'ddInheritPhone
        '
        Me.ddInheritPhone.DataSource = Me.DsInheritProfile2
        Me.ddInheritPhone.DisplayMember = "Profile.ASF"
        Me.ddInheritPhone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddInheritPhone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddInheritPhone.FormattingEnabled = True
        Me.ddInheritPhone.Location = New System.Drawing.Point(6, 37)
        Me.ddInheritPhone.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ddInheritPhone.Name = "ddInheritPhone"
        Me.ddInheritPhone.Size = New System.Drawing.Size(415, 22)
        Me.ddInheritPhone.TabIndex = 1
        Me.ddInheritPhone.ValueMember = "Profile.ProfileId"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 22)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(422, 13)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "This Profile will inherit Default Phone/Fax changes made to the following Related" & _
    " Profile:"
        '
        'cmdExcelPhoneNumbers
        '
        Me.cmdExcelPhoneNumbers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelPhoneNumbers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelPhoneNumbers.Image = CType(resources.GetObject("cmdExcelPhoneNumbers.Image"), System.Drawing.Image)
        Me.cmdExcelPhoneNumbers.Location = New System.Drawing.Point(552, 11)
        Me.cmdExcelPhoneNumbers.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelPhoneNumbers.Name = "cmdExcelPhoneNumbers"
        Me.cmdExcelPhoneNumbers.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelPhoneNumbers.TabIndex = 34
        '
        'daInheritProfile
        '
        Me.daInheritProfile.SelectCommand = Me.SqlSelectCommand26
        Me.daInheritProfile.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("ASF", "ASF")})})
        '
        'SqlSelectCommand26
        '
        Me.SqlSelectCommand26.CommandText = "SELECT ProfileId, ASF FROM Profile"
        Me.SqlSelectCommand26.Connection = Me.SqlConnection1
        '
        'lblPhoneNumbersTitle
        '
        Me.lblPhoneNumbersTitle.AutoSize = True
        Me.lblPhoneNumbersTitle.Location = New System.Drawing.Point(1, 3)
        Me.lblPhoneNumbersTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPhoneNumbersTitle.Name = "lblPhoneNumbersTitle"
        Me.lblPhoneNumbersTitle.Size = New System.Drawing.Size(162, 13)
        Me.lblPhoneNumbersTitle.TabIndex = 33
        Me.lblPhoneNumbersTitle.Text = "PROFILE'S PHONE NUMBERS:"
        Me.lblPhoneNumbersTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmProfilesMainPhoneNumbers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 403)
        Me.Controls.Add(Me.dgPhoneNumbers)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdExcelPhoneNumbers)
        Me.Controls.Add(Me.lblPhoneNumbersTitle)
        Me.Name = "frmProfilesMainPhoneNumbers"
        Me.Text = "Profile Phone Numbers"
        CType(Me.DsInheritProfile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgPhoneNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfilePhone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DsInheritProfile2 As Belbenix.dsInheritProfile
    Friend WithEvents dgPhoneNumbers As Xceed.Grid.GridControl
    Friend WithEvents colProfilePhoneID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPhoneType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents mnuPhone As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate9ProfilePhoneID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9Phone As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9PhoneType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate9DateChanged As Xceed.Grid.DataCell
    Friend WithEvents DsProfilePhone1 As Belbenix.dsProfilePhone
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow12ProfilePhoneID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12Phone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12PhoneType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow12DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daProfilePhone As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand15 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand15 As System.Data.SqlClient.SqlCommand
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ddInheritPhone As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmdExcelPhoneNumbers As System.Windows.Forms.Button
    Friend WithEvents daInheritProfile As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand26 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblPhoneNumbersTitle As System.Windows.Forms.Label
    Friend WithEvents cmdSaveInheritChanges As System.Windows.Forms.Button
End Class
