<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskTypeCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskTypeCodes))
        Me.dgCodes = New System.Windows.Forms.DataGrid()
        Me.dsCodes = New System.Data.DataSet()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddCostCenter = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdGetBackColor = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdGetFontColor = New System.Windows.Forms.Button()
        Me.txtFontColor = New System.Windows.Forms.TextBox()
        Me.txtBackColor = New System.Windows.Forms.TextBox()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.txtCodeOLD = New System.Windows.Forms.TextBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.dgCodes.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.CaptionText = "Codes"
        Me.dgCodes.DataMember = ""
        Me.dgCodes.DataSource = Me.dsCodes
        Me.dgCodes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCodes.Location = New System.Drawing.Point(16, 254)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.PreferredColumnWidth = 190
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.Size = New System.Drawing.Size(730, 274)
        Me.dgCodes.TabIndex = 0
        Me.dgCodes.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'dsCodes
        '
        Me.dsCodes.DataSetName = "NewDataSet"
        Me.dsCodes.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dgCodes
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridBoolColumn1})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "Affiliation"
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "AffCode"
        Me.DataGridTextBoxColumn2.MappingName = "AffCode"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.Width = 75
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Description"
        Me.DataGridTextBoxColumn3.MappingName = "Descr"
        Me.DataGridTextBoxColumn3.NullText = ""
        Me.DataGridTextBoxColumn3.Width = 300
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.HeaderText = "Public"
        Me.DataGridBoolColumn1.MappingName = "PublicDisplay"
        Me.DataGridBoolColumn1.NullText = ""
        Me.DataGridBoolColumn1.Width = 75
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(16, 56)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(120, 56)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(224, 56)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(328, 56)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "TASK TYPE CODES:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(8, 48)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(96, 22)
        Me.txtCode.TabIndex = 6
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(112, 48)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(328, 22)
        Me.txtDescr.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkInactive)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ddCostCenter)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmdGetBackColor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.cmdGetFontColor)
        Me.GroupBox1.Controls.Add(Me.txtFontColor)
        Me.GroupBox1.Controls.Add(Me.txtBackColor)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 123)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 14)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Cost Center"
        '
        'ddCostCenter
        '
        Me.ddCostCenter.FormattingEnabled = True
        Me.ddCostCenter.Location = New System.Drawing.Point(6, 95)
        Me.ddCostCenter.Name = "ddCostCenter"
        Me.ddCostCenter.Size = New System.Drawing.Size(434, 22)
        Me.ddCostCenter.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(448, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Display Options"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdGetBackColor
        '
        Me.cmdGetBackColor.Location = New System.Drawing.Point(688, 48)
        Me.cmdGetBackColor.Name = "cmdGetBackColor"
        Me.cmdGetBackColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdGetBackColor.TabIndex = 12
        Me.cmdGetBackColor.Text = "..."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(592, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Back Color"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(456, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Font Color"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(112, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Description"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Task Type"
        '
        'cmdGetFontColor
        '
        Me.cmdGetFontColor.Location = New System.Drawing.Point(552, 48)
        Me.cmdGetFontColor.Name = "cmdGetFontColor"
        Me.cmdGetFontColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdGetFontColor.TabIndex = 11
        Me.cmdGetFontColor.Text = "..."
        '
        'txtFontColor
        '
        Me.txtFontColor.Location = New System.Drawing.Point(456, 48)
        Me.txtFontColor.Name = "txtFontColor"
        Me.txtFontColor.Size = New System.Drawing.Size(96, 22)
        Me.txtFontColor.TabIndex = 11
        '
        'txtBackColor
        '
        Me.txtBackColor.Location = New System.Drawing.Point(592, 48)
        Me.txtBackColor.Name = "txtBackColor"
        Me.txtBackColor.Size = New System.Drawing.Size(96, 22)
        Me.txtBackColor.TabIndex = 13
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
        'txtCodeOLD
        '
        Me.txtCodeOLD.Location = New System.Drawing.Point(464, 56)
        Me.txtCodeOLD.Name = "txtCodeOLD"
        Me.txtCodeOLD.Size = New System.Drawing.Size(96, 22)
        Me.txtCodeOLD.TabIndex = 10
        Me.txtCodeOLD.Visible = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.Red
        Me.ColorDialog1.SolidColorOnly = True
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(720, 225)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 33
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.Location = New System.Drawing.Point(456, 95)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(76, 18)
        Me.chkInactive.TabIndex = 17
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'frmTaskTypeCodes
        '
        Me.ClientSize = New System.Drawing.Size(762, 540)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.txtCodeOLD)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTaskTypeCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Task Type Codes"
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dgCodes As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dsCodes As System.Data.DataSet
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daCodes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents txtCodeOLD As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdGetFontColor As System.Windows.Forms.Button
    Friend WithEvents cmdGetBackColor As System.Windows.Forms.Button
    Friend WithEvents txtFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtBackColor As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
End Class
