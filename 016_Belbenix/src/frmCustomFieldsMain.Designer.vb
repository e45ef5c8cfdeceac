Imports System.Data.SqlClient
Imports BelreNo

Partial Class frmCustomFieldsMain
	Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents txtFieldName As System.Windows.Forms.TextBox
	Friend WithEvents txtDescr As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents ddDisplayType As System.Windows.Forms.ComboBox
	Friend WithEvents ddDataType As System.Windows.Forms.ComboBox
	Friend WithEvents grpPicklist As System.Windows.Forms.GroupBox
	Friend WithEvents cmdRemove As System.Windows.Forms.Button
	Friend WithEvents cmdAdd As System.Windows.Forms.Button
	Friend WithEvents lstPickList As System.Windows.Forms.ListBox
	Friend WithEvents txtPicklistItem As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents ddCustomFieldName As System.Windows.Forms.ComboBox
	Friend WithEvents daCustomFields As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents DsCustomFields1 As Belbenix.dsCustomFields
	Friend WithEvents txtCustomFieldID As System.Windows.Forms.TextBox
	Friend WithEvents lblID As System.Windows.Forms.Label
	Friend WithEvents cmdLast As System.Windows.Forms.Button
	Friend WithEvents cmdNext As System.Windows.Forms.Button
	Friend WithEvents cmdPrevious As System.Windows.Forms.Button
	Friend WithEvents cmdFirst As System.Windows.Forms.Button
	Friend WithEvents cmdNew As System.Windows.Forms.Button
	Friend WithEvents cmdDelete As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cbxAvailableOnWebsite As System.Windows.Forms.CheckBox
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomFieldsMain))
        Dim resources1 As BelreNo.WC_ApplicationManager = New BelreNo.WC_ApplicationManager()
        Dim resources2 As BelreNo.WC_SecurityManager = New BelreNo.WC_SecurityManager()
        Me.txtFieldName = New System.Windows.Forms.TextBox()
        Me.DsCustomFields1 = New Belbenix.dsCustomFields()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddDisplayType = New System.Windows.Forms.ComboBox()
        Me.ddDataType = New System.Windows.Forms.ComboBox()
        Me.grpPicklist = New System.Windows.Forms.GroupBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstPickList = New System.Windows.Forms.ListBox()
        Me.txtPicklistItem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddCustomFieldName = New System.Windows.Forms.ComboBox()
        Me.daCustomFields = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtCustomFieldID = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cbxAvailableOnWebsite = New System.Windows.Forms.CheckBox()
        CType(Me.DsCustomFields1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPicklist.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFieldName
        '
        Me.txtFieldName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCustomFields1, "CustomFields.Name", True))
        Me.txtFieldName.Location = New System.Drawing.Point(8, 56)
        Me.txtFieldName.MaxLength = 50
        Me.txtFieldName.Name = "txtFieldName"
        Me.txtFieldName.Size = New System.Drawing.Size(240, 22)
        Me.txtFieldName.TabIndex = 0
        '
        'DsCustomFields1
        '
        Me.DsCustomFields1.DataSetName = "dsCustomFields"
        Me.DsCustomFields1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCustomFields1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtDescr
        '
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCustomFields1, "CustomFields.Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(8, 104)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(752, 22)
        Me.txtDescr.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Field Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Description"
        '
        'ddDisplayType
        '
        Me.ddDisplayType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCustomFields1, "CustomFields.DisplayType", True))
        Me.ddDisplayType.Items.AddRange(New Object() {"Textbox - Singleline", "Textbox - Multiline", "Drop Down List"})
        Me.ddDisplayType.Location = New System.Drawing.Point(8, 184)
        Me.ddDisplayType.Name = "ddDisplayType"
        Me.ddDisplayType.Size = New System.Drawing.Size(240, 22)
        Me.ddDisplayType.TabIndex = 3
        '
        'ddDataType
        '
        Me.ddDataType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCustomFields1, "CustomFields.DataType", True))
        Me.ddDataType.Items.AddRange(New Object() {"String", "Integer", "Decimal", "Date"})
        Me.ddDataType.Location = New System.Drawing.Point(8, 144)
        Me.ddDataType.Name = "ddDataType"
        Me.ddDataType.Size = New System.Drawing.Size(240, 22)
        Me.ddDataType.TabIndex = 2
        '
        'grpPicklist
        '
        Me.grpPicklist.Controls.Add(Me.cmdRemove)
        Me.grpPicklist.Controls.Add(Me.cmdAdd)
        Me.grpPicklist.Controls.Add(Me.lstPickList)
        Me.grpPicklist.Controls.Add(Me.txtPicklistItem)
        Me.grpPicklist.Enabled = False
        Me.grpPicklist.Location = New System.Drawing.Point(8, 216)
        Me.grpPicklist.Name = "grpPicklist"
        Me.grpPicklist.Size = New System.Drawing.Size(480, 200)
        Me.grpPicklist.TabIndex = 70
        Me.grpPicklist.TabStop = False
        Me.grpPicklist.Text = "Custom Field Values Picklist"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(384, 24)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(304, 24)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        '
        'lstPickList
        '
        Me.lstPickList.BackColor = System.Drawing.SystemColors.Control
        Me.lstPickList.ItemHeight = 14
        Me.lstPickList.Location = New System.Drawing.Point(16, 48)
        Me.lstPickList.Name = "lstPickList"
        Me.lstPickList.Size = New System.Drawing.Size(440, 130)
        Me.lstPickList.TabIndex = 69
        '
        'txtPicklistItem
        '
        Me.txtPicklistItem.Location = New System.Drawing.Point(16, 24)
        Me.txtPicklistItem.Name = "txtPicklistItem"
        Me.txtPicklistItem.Size = New System.Drawing.Size(288, 22)
        Me.txtPicklistItem.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Data Type"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 16)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Display Type"
        '
        'ddCustomFieldName
        '
        Me.ddCustomFieldName.DataSource = Me.DsCustomFields1
        Me.ddCustomFieldName.DisplayMember = "CustomFields.Name"
        Me.ddCustomFieldName.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddCustomFieldName.Location = New System.Drawing.Point(168, 0)
        Me.ddCustomFieldName.Name = "ddCustomFieldName"
        Me.ddCustomFieldName.Size = New System.Drawing.Size(448, 26)
        Me.ddCustomFieldName.TabIndex = 73
        Me.ddCustomFieldName.ValueMember = "CustomFields.CustomFieldID"
        '
        'daCustomFields
        '
        Me.daCustomFields.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCustomFields.InsertCommand = Me.SqlInsertCommand1
        Me.daCustomFields.SelectCommand = Me.SqlSelectCommand1
        Me.daCustomFields.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CustomFields", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CustomFieldID", "CustomFieldID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DisplayType", "DisplayType"), New System.Data.Common.DataColumnMapping("DataType", "DataType"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daCustomFields.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CustomFieldID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomFieldID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DataType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DataType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DisplayType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DisplayType", System.Data.SqlDbType.NVarChar, 100, "DisplayType"), New System.Data.SqlClient.SqlParameter("@DataType", System.Data.SqlDbType.NVarChar, 50, "DataType"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT CustomFieldID, Name, Descr, DisplayType, DataType, DateCreated, DateChange" &
    "d, ChangedBy, AvailableOnWebsite FROM CustomFields"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AvailableOnWebsite", System.Data.SqlDbType.Bit, 50, "AvailableOnWebsite"), New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 50, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DisplayType", System.Data.SqlDbType.NVarChar, 100, "DisplayType"), New System.Data.SqlClient.SqlParameter("@DataType", System.Data.SqlDbType.NVarChar, 50, "DataType"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_CustomFieldID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomFieldID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DataType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DataType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DisplayType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CustomFieldID", System.Data.SqlDbType.Int, 4, "CustomFieldID")})
        '
        'txtCustomFieldID
        '
        Me.txtCustomFieldID.BackColor = System.Drawing.SystemColors.Control
        Me.txtCustomFieldID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCustomFieldID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCustomFields1, "CustomFields.CustomFieldID", True))
        Me.txtCustomFieldID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomFieldID.Location = New System.Drawing.Point(688, 40)
        Me.txtCustomFieldID.Name = "txtCustomFieldID"
        Me.txtCustomFieldID.ReadOnly = True
        Me.txtCustomFieldID.Size = New System.Drawing.Size(80, 15)
        Me.txtCustomFieldID.TabIndex = 79
        Me.txtCustomFieldID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(568, 32)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(120, 24)
        Me.lblID.TabIndex = 78
        Me.lblID.Text = "Custom Field ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(736, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 77
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(696, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 76
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(656, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 75
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(616, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 74
        Me.cmdFirst.Text = "<<"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(56, 25)
        Me.cmdNew.TabIndex = 80
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(56, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(56, 25)
        Me.cmdSave.TabIndex = 83
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(112, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(56, 25)
        Me.cmdDelete.TabIndex = 81
        Me.cmdDelete.Text = "Delete"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cbxAvailableOnWebsite
        '
        Me.cbxAvailableOnWebsite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsCustomFields1, "CustomFields.AvailableOnWebsite", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbxAvailableOnWebsite.AutoSize = True
        Me.cbxAvailableOnWebsite.Location = New System.Drawing.Point(312, 188)
        Me.cbxAvailableOnWebsite.Name = "cbxAvailableOnWebsite"
        Me.cbxAvailableOnWebsite.Size = New System.Drawing.Size(158, 18)
        Me.cbxAvailableOnWebsite.TabIndex = 84
        Me.cbxAvailableOnWebsite.Text = "Available on Website"
        Me.cbxAvailableOnWebsite.UseVisualStyleBackColor = True
        '
        'frmCustomFieldsMain
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.cbxAvailableOnWebsite)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.txtCustomFieldID)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.txtFieldName)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.ddCustomFieldName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpPicklist)
        Me.Controls.Add(Me.ddDataType)
        Me.Controls.Add(Me.ddDisplayType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCustomFieldsMain"
        Me.Text = "Custom Fields"
        CType(Me.DsCustomFields1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPicklist.ResumeLayout(False)
        Me.grpPicklist.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
