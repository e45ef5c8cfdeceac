<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPledgeCampaignInsert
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
    Friend WithEvents txtCampaignName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddPledgeCampaignType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGoal As System.Windows.Forms.TextBox
    Friend WithEvents daPledgeCampaignType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsPledgeCampaignType1 As Belbenix.dsPledgeCampaignType
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCampaignName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddPledgeCampaignType = New System.Windows.Forms.ComboBox()
        Me.DsPledgeCampaignType1 = New Belbenix.dsPledgeCampaignType()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtGoal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.daPledgeCampaignType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        CType(Me.DsPledgeCampaignType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCampaignName
        '
        Me.txtCampaignName.Location = New System.Drawing.Point(16, 56)
        Me.txtCampaignName.MaxLength = 100
        Me.txtCampaignName.Name = "txtCampaignName"
        Me.txtCampaignName.Size = New System.Drawing.Size(704, 22)
        Me.txtCampaignName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Pledge Campaign Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Campaign Description"
        '
        'txtDescr
        '
        Me.txtDescr.AcceptsReturn = True
        Me.txtDescr.AcceptsTab = True
        Me.txtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(16, 200)
        Me.txtDescr.MaxLength = 4000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(704, 272)
        Me.txtDescr.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(408, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "NEW PLEDGE CAMPAIGN"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(16, 152)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(128, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(160, 152)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(128, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Start Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "End Date"
        '
        'ddPledgeCampaignType
        '
        Me.ddPledgeCampaignType.DataSource = Me.DsPledgeCampaignType1.PledgeCampaignType
        Me.ddPledgeCampaignType.DisplayMember = "PledgeCampaignType"
        Me.ddPledgeCampaignType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPledgeCampaignType.Location = New System.Drawing.Point(16, 104)
        Me.ddPledgeCampaignType.Name = "ddPledgeCampaignType"
        Me.ddPledgeCampaignType.Size = New System.Drawing.Size(384, 22)
        Me.ddPledgeCampaignType.TabIndex = 1
        Me.ddPledgeCampaignType.ValueMember = "PledgeCampaignTypeID"
        '
        'DsPledgeCampaignType1
        '
        Me.DsPledgeCampaignType1.DataSetName = "dsPledgeCampaignType"
        Me.DsPledgeCampaignType1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledgeCampaignType1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Pledge Campaign Type"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(16, 480)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 23)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(112, 480)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'txtGoal
        '
        Me.txtGoal.Location = New System.Drawing.Point(304, 152)
        Me.txtGoal.Name = "txtGoal"
        Me.txtGoal.Size = New System.Drawing.Size(96, 22)
        Me.txtGoal.TabIndex = 4
        Me.txtGoal.Text = "0"
        Me.txtGoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(304, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Campaign Goal"
        '
        'daPledgeCampaignType
        '
        Me.daPledgeCampaignType.SelectCommand = Me.SqlSelectCommand1
        Me.daPledgeCampaignType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PledgeCampaignType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PledgeCampaignTypeID", "PledgeCampaignTypeID"), New System.Data.Common.DataColumnMapping("PledgeCampaignType", "PledgeCampaignType"), New System.Data.Common.DataColumnMapping("Descr", "Descr")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT PledgeCampaignTypeID, PledgeCampaignType, Descr FROM PledgeCampaignType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(416, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Campaign Year"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(416, 152)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(96, 22)
        Me.txtYear.TabIndex = 5
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPledgeCampaignInsert
        '
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtGoal)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddPledgeCampaignType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCampaignName)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPledgeCampaignInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Pledge Campaign"
        CType(Me.DsPledgeCampaignType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
