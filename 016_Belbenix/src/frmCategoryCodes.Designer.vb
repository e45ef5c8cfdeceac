<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCategoryCodes
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dgCodes As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsCodes As System.Data.DataSet
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daCodes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOtherCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOtherCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNAICSCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSICCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCategoryID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSubCategoryID As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents daSubCategories As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsSubCategories1 As dsSubCategories
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents txtSubCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtSubCategoryDescr As System.Windows.Forms.TextBox
    Friend WithEvents cmdSubCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSubDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSubSave As System.Windows.Forms.Button
    Friend WithEvents cmdSubNew As System.Windows.Forms.Button
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents dgSubCategoryCodes As System.Windows.Forms.DataGrid
    Friend WithEvents txtSubCategoryKeywords As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents hypNAICSSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dteDateExpiresSub As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkExpiresSub As System.Windows.Forms.CheckBox
    Friend WithEvents txtURLSub As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dteDateExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddStandardCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lnkStandardCategories As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClearDirCache As System.Windows.Forms.LinkLabel
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgCodes = New System.Windows.Forms.DataGrid()
        Me.dsCodes = New System.Data.DataSet()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.dgSubCategoryCodes = New System.Windows.Forms.DataGrid()
        Me.DsSubCategories1 = New dsSubCategories()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn()
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOtherCode1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOtherCode2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNAICSCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSICCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCategoryID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lnkStandardCategories = New System.Windows.Forms.LinkLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddStandardCategory = New System.Windows.Forms.ComboBox()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.hypNAICSSearch = New System.Windows.Forms.LinkLabel()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dteDateExpiresSub = New System.Windows.Forms.DateTimePicker()
        Me.chkExpiresSub = New System.Windows.Forms.CheckBox()
        Me.txtURLSub = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdSubCancel = New System.Windows.Forms.Button()
        Me.cmdSubDelete = New System.Windows.Forms.Button()
        Me.cmdSubSave = New System.Windows.Forms.Button()
        Me.cmdSubNew = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSubCategoryID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSubCategoryKeywords = New System.Windows.Forms.TextBox()
        Me.txtSubCategory = New System.Windows.Forms.TextBox()
        Me.txtSubCategoryDescr = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lnkClearDirCache = New System.Windows.Forms.LinkLabel()
        Me.daSubCategories = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.lblCategoryName = New System.Windows.Forms.Label()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSubCategoryCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSubCategories1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.dgCodes.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.CaptionText = "Categories"
        Me.dgCodes.DataMember = ""
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.dgCodes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.Location = New System.Drawing.Point(16, 328)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.PreferredColumnWidth = 350
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.Size = New System.Drawing.Size(744, 131)
        Me.dgCodes.TabIndex = 15
        Me.dgCodes.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'dsCodes
        '
        Me.dsCodes.DataSetName = "NewDataSet"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dgSubCategoryCodes
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn2, Me.DataGridBoolColumn1, Me.DataGridTextBoxColumn8})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "ListingSubCategory"
        '
        'dgSubCategoryCodes
        '
        Me.dgSubCategoryCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSubCategoryCodes.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.dgSubCategoryCodes.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSubCategoryCodes.CaptionText = "Sub-Categories"
        Me.dgSubCategoryCodes.DataMember = "ListingSubCategory"
        Me.dgSubCategoryCodes.DataSource = Me.DsSubCategories1
        Me.dgSubCategoryCodes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSubCategoryCodes.Location = New System.Drawing.Point(8, 240)
        Me.dgSubCategoryCodes.Name = "dgSubCategoryCodes"
        Me.dgSubCategoryCodes.PreferredColumnWidth = 350
        Me.dgSubCategoryCodes.ReadOnly = True
        Me.dgSubCategoryCodes.Size = New System.Drawing.Size(752, 227)
        Me.dgSubCategoryCodes.TabIndex = 12
        Me.dgSubCategoryCodes.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DsSubCategories1
        '
        Me.DsSubCategories1.DataSetName = "dsSubCategories"
        Me.DsSubCategories1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSubCategories1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Sub-Category"
        Me.DataGridTextBoxColumn3.MappingName = "SubCategory"
        Me.DataGridTextBoxColumn3.NullText = ""
        Me.DataGridTextBoxColumn3.Width = 300
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Description"
        Me.DataGridTextBoxColumn4.MappingName = "Descr"
        Me.DataGridTextBoxColumn4.NullText = ""
        Me.DataGridTextBoxColumn4.Width = 300
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Keywords"
        Me.DataGridTextBoxColumn1.MappingName = "Keywords"
        Me.DataGridTextBoxColumn1.NullText = ""
        Me.DataGridTextBoxColumn1.Width = 400
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Sub Category ID"
        Me.DataGridTextBoxColumn5.MappingName = "SubCategoryID"
        Me.DataGridTextBoxColumn5.NullText = ""
        Me.DataGridTextBoxColumn5.Width = 150
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Category ID"
        Me.DataGridTextBoxColumn6.MappingName = "CategoryID"
        Me.DataGridTextBoxColumn6.NullText = ""
        Me.DataGridTextBoxColumn6.Width = 150
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Redirect To Url"
        Me.DataGridTextBoxColumn2.MappingName = "RedirectToURL"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.Width = 200
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.HeaderText = "Expires"
        Me.DataGridBoolColumn1.MappingName = "Expires"
        Me.DataGridBoolColumn1.NullText = ""
        Me.DataGridBoolColumn1.Width = 75
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Date Expires"
        Me.DataGridTextBoxColumn8.MappingName = "DateExpires"
        Me.DataGridTextBoxColumn8.NullText = ""
        Me.DataGridTextBoxColumn8.Width = 150
        '
        'cmdNew
        '
        Me.cmdNew.AutoSize = True
        Me.cmdNew.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdNew.Location = New System.Drawing.Point(16, 1)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 28)
        Me.cmdNew.TabIndex = 10
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdSave.Location = New System.Drawing.Point(120, 1)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 28)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdDelete.Location = New System.Drawing.Point(224, 1)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 28)
        Me.cmdDelete.TabIndex = 12
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdCancel.Location = New System.Drawing.Point(328, 1)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 28)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "CATEGORY CODES:"
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daCodes
        '
        Me.daCodes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCodes.InsertCommand = Me.SqlInsertCommand1
        Me.daCodes.SelectCommand = Me.SqlSelectCommand1
        Me.daCodes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(285, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 18)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Other Code 1"
        '
        'txtOtherCode1
        '
        Me.txtOtherCode1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherCode1.Location = New System.Drawing.Point(287, 192)
        Me.txtOtherCode1.MaxLength = 254
        Me.txtOtherCode1.Name = "txtOtherCode1"
        Me.txtOtherCode1.Size = New System.Drawing.Size(124, 26)
        Me.txtOtherCode1.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(424, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 18)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Other Code 2"
        '
        'txtOtherCode2
        '
        Me.txtOtherCode2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherCode2.Location = New System.Drawing.Point(424, 192)
        Me.txtOtherCode2.MaxLength = 254
        Me.txtOtherCode2.Name = "txtOtherCode2"
        Me.txtOtherCode2.Size = New System.Drawing.Size(124, 26)
        Me.txtOtherCode2.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(149, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 18)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "NAICS Code"
        '
        'txtNAICSCode
        '
        Me.txtNAICSCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAICSCode.Location = New System.Drawing.Point(152, 192)
        Me.txtNAICSCode.MaxLength = 254
        Me.txtNAICSCode.Name = "txtNAICSCode"
        Me.txtNAICSCode.Size = New System.Drawing.Size(124, 26)
        Me.txtNAICSCode.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "SIC Code"
        '
        'txtSICCode
        '
        Me.txtSICCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSICCode.Location = New System.Drawing.Point(16, 192)
        Me.txtSICCode.MaxLength = 254
        Me.txtSICCode.Name = "txtSICCode"
        Me.txtSICCode.Size = New System.Drawing.Size(124, 26)
        Me.txtSICCode.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(560, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Category ID"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCategoryID
        '
        Me.txtCategoryID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCategoryID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategoryID.Location = New System.Drawing.Point(660, 5)
        Me.txtCategoryID.MaxLength = 254
        Me.txtCategoryID.Name = "txtCategoryID"
        Me.txtCategoryID.ReadOnly = True
        Me.txtCategoryID.Size = New System.Drawing.Size(104, 26)
        Me.txtCategoryID.TabIndex = 0
        Me.txtCategoryID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Keywords"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(325, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Category Description"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(16, 60)
        Me.txtCode.MaxLength = 254
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(296, 26)
        Me.txtCode.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr.Location = New System.Drawing.Point(328, 60)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(432, 26)
        Me.txtDescr.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Category"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 495)
        Me.TabControl1.TabIndex = 25
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lnkStandardCategories)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.ddStandardCategory)
        Me.TabPage1.Controls.Add(Me.cmdExcelExport)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.dteDateExpires)
        Me.TabPage1.Controls.Add(Me.chkExpires)
        Me.TabPage1.Controls.Add(Me.txtURL)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.hypNAICSSearch)
        Me.TabPage1.Controls.Add(Me.txtKeywords)
        Me.TabPage1.Controls.Add(Me.txtDescr)
        Me.TabPage1.Controls.Add(Me.txtOtherCode2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtNAICSCode)
        Me.TabPage1.Controls.Add(Me.txtCode)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtSICCode)
        Me.TabPage1.Controls.Add(Me.txtOtherCode1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.dgCodes)
        Me.TabPage1.Controls.Add(Me.cmdDelete)
        Me.TabPage1.Controls.Add(Me.cmdCancel)
        Me.TabPage1.Controls.Add(Me.cmdSave)
        Me.TabPage1.Controls.Add(Me.cmdNew)
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(768, 464)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Category"
        '
        'lnkStandardCategories
        '
        Me.lnkStandardCategories.AutoSize = True
        Me.lnkStandardCategories.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkStandardCategories.Location = New System.Drawing.Point(314, 299)
        Me.lnkStandardCategories.Name = "lnkStandardCategories"
        Me.lnkStandardCategories.Size = New System.Drawing.Size(211, 17)
        Me.lnkStandardCategories.TabIndex = 36
        Me.lnkStandardCategories.TabStop = True
        Me.lnkStandardCategories.Text = "Manage Standard Categories"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(13, 273)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(149, 18)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Standard Category"
        '
        'ddStandardCategory
        '
        Me.ddStandardCategory.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddStandardCategory.FormattingEnabled = True
        Me.ddStandardCategory.Location = New System.Drawing.Point(13, 295)
        Me.ddStandardCategory.Name = "ddStandardCategory"
        Me.ddStandardCategory.Size = New System.Drawing.Size(295, 26)
        Me.ddStandardCategory.TabIndex = 34
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Location = New System.Drawing.Point(736, 273)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(424, 221)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(101, 18)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Date Expires"
        '
        'dteDateExpires
        '
        Me.dteDateExpires.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.dteDateExpires.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateExpires.Location = New System.Drawing.Point(424, 235)
        Me.dteDateExpires.Name = "dteDateExpires"
        Me.dteDateExpires.Size = New System.Drawing.Size(128, 26)
        Me.dteDateExpires.TabIndex = 9
        '
        'chkExpires
        '
        Me.chkExpires.AutoSize = True
        Me.chkExpires.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkExpires.Location = New System.Drawing.Point(328, 240)
        Me.chkExpires.Name = "chkExpires"
        Me.chkExpires.Size = New System.Drawing.Size(83, 22)
        Me.chkExpires.TabIndex = 8
        Me.chkExpires.Text = "Expires"
        '
        'txtURL
        '
        Me.txtURL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.Location = New System.Drawing.Point(13, 245)
        Me.txtURL.MaxLength = 254
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(296, 26)
        Me.txtURL.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(124, 18)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Redirect To URL"
        '
        'hypNAICSSearch
        '
        Me.hypNAICSSearch.AutoSize = True
        Me.hypNAICSSearch.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.hypNAICSSearch.Location = New System.Drawing.Point(580, 8)
        Me.hypNAICSSearch.Name = "hypNAICSSearch"
        Me.hypNAICSSearch.Size = New System.Drawing.Size(180, 17)
        Me.hypNAICSSearch.TabIndex = 14
        Me.hypNAICSSearch.TabStop = True
        Me.hypNAICSSearch.Text = "Search for NAICS Codes"
        '
        'txtKeywords
        '
        Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKeywords.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeywords.Location = New System.Drawing.Point(16, 105)
        Me.txtKeywords.Multiline = True
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKeywords.Size = New System.Drawing.Size(744, 63)
        Me.txtKeywords.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.dteDateExpiresSub)
        Me.TabPage2.Controls.Add(Me.chkExpiresSub)
        Me.TabPage2.Controls.Add(Me.txtURLSub)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.cmdSubCancel)
        Me.TabPage2.Controls.Add(Me.cmdSubDelete)
        Me.TabPage2.Controls.Add(Me.cmdSubSave)
        Me.TabPage2.Controls.Add(Me.cmdSubNew)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtSubCategoryID)
        Me.TabPage2.Controls.Add(Me.dgSubCategoryCodes)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txtSubCategoryKeywords)
        Me.TabPage2.Controls.Add(Me.txtSubCategory)
        Me.TabPage2.Controls.Add(Me.txtSubCategoryDescr)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(768, 466)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sub-Categories"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(416, 182)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 18)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Date Expires"
        '
        'dteDateExpiresSub
        '
        Me.dteDateExpiresSub.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.dteDateExpiresSub.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateExpiresSub.Location = New System.Drawing.Point(419, 203)
        Me.dteDateExpiresSub.Name = "dteDateExpiresSub"
        Me.dteDateExpiresSub.Size = New System.Drawing.Size(128, 26)
        Me.dteDateExpiresSub.TabIndex = 5
        '
        'chkExpiresSub
        '
        Me.chkExpiresSub.AutoSize = True
        Me.chkExpiresSub.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkExpiresSub.Location = New System.Drawing.Point(321, 210)
        Me.chkExpiresSub.Name = "chkExpiresSub"
        Me.chkExpiresSub.Size = New System.Drawing.Size(83, 22)
        Me.chkExpiresSub.TabIndex = 4
        Me.chkExpiresSub.Text = "Expires"
        '
        'txtURLSub
        '
        Me.txtURLSub.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURLSub.Location = New System.Drawing.Point(8, 208)
        Me.txtURLSub.MaxLength = 254
        Me.txtURLSub.Name = "txtURLSub"
        Me.txtURLSub.Size = New System.Drawing.Size(296, 26)
        Me.txtURLSub.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 18)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Redirect To URL"
        '
        'cmdSubCancel
        '
        Me.cmdSubCancel.AutoSize = True
        Me.cmdSubCancel.Location = New System.Drawing.Point(322, 3)
        Me.cmdSubCancel.Name = "cmdSubCancel"
        Me.cmdSubCancel.Size = New System.Drawing.Size(104, 28)
        Me.cmdSubCancel.TabIndex = 9
        Me.cmdSubCancel.Text = "Cancel"
        '
        'cmdSubDelete
        '
        Me.cmdSubDelete.AutoSize = True
        Me.cmdSubDelete.Location = New System.Drawing.Point(218, 3)
        Me.cmdSubDelete.Name = "cmdSubDelete"
        Me.cmdSubDelete.Size = New System.Drawing.Size(104, 28)
        Me.cmdSubDelete.TabIndex = 8
        Me.cmdSubDelete.Text = "Delete"
        '
        'cmdSubSave
        '
        Me.cmdSubSave.AutoSize = True
        Me.cmdSubSave.Location = New System.Drawing.Point(114, 3)
        Me.cmdSubSave.Name = "cmdSubSave"
        Me.cmdSubSave.Size = New System.Drawing.Size(104, 28)
        Me.cmdSubSave.TabIndex = 7
        Me.cmdSubSave.Text = "Save"
        '
        'cmdSubNew
        '
        Me.cmdSubNew.AutoSize = True
        Me.cmdSubNew.Location = New System.Drawing.Point(10, 3)
        Me.cmdSubNew.Name = "cmdSubNew"
        Me.cmdSubNew.Size = New System.Drawing.Size(104, 28)
        Me.cmdSubNew.TabIndex = 6
        Me.cmdSubNew.Text = "New"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(513, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 18)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Sub-Category ID"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, -30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 25)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Sub-Category ID"
        '
        'txtSubCategoryID
        '
        Me.txtSubCategoryID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubCategoryID.Location = New System.Drawing.Point(652, 5)
        Me.txtSubCategoryID.MaxLength = 254
        Me.txtSubCategoryID.Name = "txtSubCategoryID"
        Me.txtSubCategoryID.ReadOnly = True
        Me.txtSubCategoryID.Size = New System.Drawing.Size(104, 26)
        Me.txtSubCategoryID.TabIndex = 11
        Me.txtSubCategoryID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 18)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Keywords"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(318, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(199, 18)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Sub-Category Description"
        '
        'txtSubCategoryKeywords
        '
        Me.txtSubCategoryKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubCategoryKeywords.Location = New System.Drawing.Point(10, 114)
        Me.txtSubCategoryKeywords.Multiline = True
        Me.txtSubCategoryKeywords.Name = "txtSubCategoryKeywords"
        Me.txtSubCategoryKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSubCategoryKeywords.Size = New System.Drawing.Size(750, 65)
        Me.txtSubCategoryKeywords.TabIndex = 2
        '
        'txtSubCategory
        '
        Me.txtSubCategory.Location = New System.Drawing.Point(10, 64)
        Me.txtSubCategory.MaxLength = 254
        Me.txtSubCategory.Name = "txtSubCategory"
        Me.txtSubCategory.Size = New System.Drawing.Size(296, 26)
        Me.txtSubCategory.TabIndex = 0
        '
        'txtSubCategoryDescr
        '
        Me.txtSubCategoryDescr.Location = New System.Drawing.Point(322, 64)
        Me.txtSubCategoryDescr.MaxLength = 254
        Me.txtSubCategoryDescr.Name = "txtSubCategoryDescr"
        Me.txtSubCategoryDescr.Size = New System.Drawing.Size(438, 26)
        Me.txtSubCategoryDescr.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 18)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Sub-Category"
        '
        'lnkClearDirCache
        '
        Me.lnkClearDirCache.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkClearDirCache.AutoSize = True
        Me.lnkClearDirCache.Location = New System.Drawing.Point(312, 8)
        Me.lnkClearDirCache.Name = "lnkClearDirCache"
        Me.lnkClearDirCache.Size = New System.Drawing.Size(240, 18)
        Me.lnkClearDirCache.TabIndex = 27
        Me.lnkClearDirCache.TabStop = True
        Me.lnkClearDirCache.Text = "Clear All Directory Pages Cache"
        '
        'daSubCategories
        '
        Me.daSubCategories.DeleteCommand = Me.SqlDeleteCommand2
        Me.daSubCategories.InsertCommand = Me.SqlInsertCommand2
        Me.daSubCategories.SelectCommand = Me.SqlSelectCommand2
        Me.daSubCategories.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ListingSubCategory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SubCategoryID", "SubCategoryID"), New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("SubCategory", "SubCategory"), New System.Data.Common.DataColumnMapping("Keywords", "Keywords"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("RedirectToURL", "RedirectToURL"), New System.Data.Common.DataColumnMapping("Expires", "Expires"), New System.Data.Common.DataColumnMapping("DateExpires", "DateExpires")})})
        Me.daSubCategories.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateExpires", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateExpires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Expires", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@RedirectToURL", System.Data.SqlDbType.NVarChar, 1073741823, "RedirectToURL"), New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.Bit, 1, "Expires"), New System.Data.SqlClient.SqlParameter("@DateExpires", System.Data.SqlDbType.DateTime, 8, "DateExpires")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT SubCategoryID, CategoryID, SubCategory, Keywords, Descr, DateCreated, DateChanged, ChangedBy, RedirectToURL, Expires, DateExpires FROM ListingSubCategory"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@RedirectToURL", System.Data.SqlDbType.NVarChar, 1073741823, "RedirectToURL"), New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.Bit, 1, "Expires"), New System.Data.SqlClient.SqlParameter("@DateExpires", System.Data.SqlDbType.DateTime, 8, "DateExpires"), New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateExpires", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateExpires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Expires", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Expires", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@SubCategoryID", System.Data.SqlDbType.Int, 4, "SubCategoryID")})
        '
        'lblCategoryName
        '
        Me.lblCategoryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCategoryName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblCategoryName.Location = New System.Drawing.Point(7, 38)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(757, 16)
        Me.lblCategoryName.TabIndex = 26
        '
        'frmCategoryCodes
        '
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(772, 553)
        Me.Controls.Add(Me.lblCategoryName)
        Me.Controls.Add(Me.lnkClearDirCache)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCategoryID)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCategoryCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Category Codes"
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSubCategoryCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSubCategories1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
