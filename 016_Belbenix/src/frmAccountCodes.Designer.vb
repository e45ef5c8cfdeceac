<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountCodes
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
    Friend WithEvents txtExternalAccountId As System.Windows.Forms.TextBox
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
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblQboImportOnly As System.Windows.Forms.Label
    Friend WithEvents lnkGPImport As System.Windows.Forms.LinkLabel
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ddCheckbook As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkBanks As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCheckBooks As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkIntacctImport As LinkLabel
    Friend WithEvents lnkIQuickBooksOnlineImport As LinkLabel
    Friend WithEvents txtID As TextBox
    Friend WithEvents lnkQBImport As LinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountCodes))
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
        Me.txtExternalAccountId = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddCheckbook = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.txtCodeOLD = New System.Windows.Forms.TextBox()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblQboImportOnly = New System.Windows.Forms.Label()
        Me.lnkIntacctImport = New System.Windows.Forms.LinkLabel()
        Me.lnkIQuickBooksOnlineImport = New System.Windows.Forms.LinkLabel()
        Me.lnkQBImport = New System.Windows.Forms.LinkLabel()
        Me.lnkGPImport = New System.Windows.Forms.LinkLabel()
        Me.lnkBanks = New System.Windows.Forms.LinkLabel()
        Me.lnkCheckBooks = New System.Windows.Forms.LinkLabel()
        Me.txtID = New System.Windows.Forms.TextBox()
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
        Me.dgCodes.Location = New System.Drawing.Point(16, 238)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.PreferredColumnWidth = 350
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.Size = New System.Drawing.Size(755, 284)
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
        Me.cmdNew.Location = New System.Drawing.Point(16, 40)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(104, 23)
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(120, 40)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(224, 40)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(104, 23)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(328, 40)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ACCOUNT CODES:"
        '
        'txtExternalAccountId
        '
        Me.txtExternalAccountId.Location = New System.Drawing.Point(1, 1)
        Me.txtExternalAccountId.Name = "txtExternalAccountId"
        Me.txtExternalAccountId.Size = New System.Drawing.Size(135, 26)
        Me.txtExternalAccountId.TabIndex = 60
        Me.txtExternalAccountId.Visible = False
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(8, 32)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(135, 26)
        Me.txtCode.TabIndex = 6
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(150, 32)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(244, 26)
        Me.txtDescr.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddCheckbook)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ddAccountingPackage)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 107)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Code"
        '
        'ddCheckbook
        '
        Me.ddCheckbook.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddCheckbook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCheckbook.FormattingEnabled = True
        Me.ddCheckbook.Location = New System.Drawing.Point(400, 73)
        Me.ddCheckbook.Name = "ddCheckbook"
        Me.ddCheckbook.Size = New System.Drawing.Size(352, 26)
        Me.ddCheckbook.TabIndex = 62
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(400, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 18)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Checkbook (optional)"
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(11, 73)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(383, 26)
        Me.ddAccountingPackage.TabIndex = 60
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(156, 18)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "Accounting Package"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(151, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Account Description"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Account"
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
        Me.txtCodeOLD.Location = New System.Drawing.Point(336, -1)
        Me.txtCodeOLD.Name = "txtCodeOLD"
        Me.txtCodeOLD.Size = New System.Drawing.Size(96, 26)
        Me.txtCodeOLD.TabIndex = 10
        Me.txtCodeOLD.Visible = False
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(747, 195)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Accounts"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblStatus.Location = New System.Drawing.Point(452, 47)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(306, 16)
        Me.lblStatus.TabIndex = 32
        '
        'lblQboImportOnly
        '
        Me.lblQboImportOnly.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lblQboImportOnly.Location = New System.Drawing.Point(17, 182)
        Me.lblQboImportOnly.Name = "lblQboImportOnly"
        Me.lblQboImportOnly.Size = New System.Drawing.Size(431, 39)
        Me.lblQboImportOnly.TabIndex = 61
        Me.lblQboImportOnly.Text = "To add/edit accounts from a QuickBooks Online Accounting Package, you must click ""Import accounts from Quickbooks Online."""
        Me.lblQboImportOnly.Visible = False
        '
        'lnkIntacctImport
        '
        Me.lnkIntacctImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkIntacctImport.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkIntacctImport.Location = New System.Drawing.Point(400, 182)
        Me.lnkIntacctImport.Name = "lnkIntacctImport"
        Me.lnkIntacctImport.Size = New System.Drawing.Size(330, 13)
        Me.lnkIntacctImport.TabIndex = 33
        Me.lnkIntacctImport.TabStop = True
        Me.lnkIntacctImport.Text = "Import accounts from Intacct"
        Me.lnkIntacctImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkIntacctImport.Visible = False
        '
        'lnkIQuickBooksOnlineImport
        '
        Me.lnkIQuickBooksOnlineImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkIQuickBooksOnlineImport.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkIQuickBooksOnlineImport.Location = New System.Drawing.Point(400, 221)
        Me.lnkIQuickBooksOnlineImport.Name = "lnkIQuickBooksOnlineImport"
        Me.lnkIQuickBooksOnlineImport.Size = New System.Drawing.Size(330, 13)
        Me.lnkIQuickBooksOnlineImport.TabIndex = 38
        Me.lnkIQuickBooksOnlineImport.TabStop = True
        Me.lnkIQuickBooksOnlineImport.Text = "Import accounts from QuickBooks Online"
        Me.lnkIQuickBooksOnlineImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkIQuickBooksOnlineImport.Visible = False
        '
        'lnkQBImport
        '
        Me.lnkQBImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkQBImport.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkQBImport.Location = New System.Drawing.Point(400, 195)
        Me.lnkQBImport.Name = "lnkQBImport"
        Me.lnkQBImport.Size = New System.Drawing.Size(330, 13)
        Me.lnkQBImport.TabIndex = 34
        Me.lnkQBImport.TabStop = True
        Me.lnkQBImport.Text = "Import accounts from QuickBooks"
        Me.lnkQBImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkQBImport.Visible = False
        '
        'lnkGPImport
        '
        Me.lnkGPImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkGPImport.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkGPImport.Location = New System.Drawing.Point(400, 208)
        Me.lnkGPImport.Name = "lnkGPImport"
        Me.lnkGPImport.Size = New System.Drawing.Size(330, 13)
        Me.lnkGPImport.TabIndex = 35
        Me.lnkGPImport.TabStop = True
        Me.lnkGPImport.Text = "Import accounts from Microsoft Dynamics GP"
        Me.lnkGPImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkGPImport.Visible = False
        '
        'lnkBanks
        '
        Me.lnkBanks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkBanks.AutoSize = True
        Me.lnkBanks.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkBanks.Location = New System.Drawing.Point(685, 8)
        Me.lnkBanks.Name = "lnkBanks"
        Me.lnkBanks.Size = New System.Drawing.Size(121, 17)
        Me.lnkBanks.TabIndex = 36
        Me.lnkBanks.TabStop = True
        Me.lnkBanks.Text = "Edit/View Banks"
        '
        'lnkCheckBooks
        '
        Me.lnkCheckBooks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCheckBooks.AutoSize = True
        Me.lnkCheckBooks.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lnkCheckBooks.Location = New System.Drawing.Point(650, 26)
        Me.lnkCheckBooks.Name = "lnkCheckBooks"
        Me.lnkCheckBooks.Size = New System.Drawing.Size(163, 17)
        Me.lnkCheckBooks.TabIndex = 37
        Me.lnkCheckBooks.TabStop = True
        Me.lnkCheckBooks.Text = "Edit/View Checkbooks"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(495, 13)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 26)
        Me.txtID.TabIndex = 62
        Me.txtID.Visible = False
        '
        'frmAccountCodes
        '
        Me.ClientSize = New System.Drawing.Size(787, 519)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.lblQboImportOnly)
        Me.Controls.Add(Me.lnkCheckBooks)
        Me.Controls.Add(Me.lnkBanks)
        Me.Controls.Add(Me.lnkGPImport)
        Me.Controls.Add(Me.lnkQBImport)
        Me.Controls.Add(Me.lnkIntacctImport)
        Me.Controls.Add(Me.lnkIQuickBooksOnlineImport)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.txtExternalAccountId)
        Me.Controls.Add(Me.txtCodeOLD)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgCodes)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAccountCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Codes"
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
