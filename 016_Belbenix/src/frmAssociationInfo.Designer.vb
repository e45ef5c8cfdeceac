<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssociationInfo
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtLogoURL = New System.Windows.Forms.TextBox()
        Me.txtPayPalEmail = New System.Windows.Forms.TextBox()
        Me.txtMission = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTPNCode = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtReportLogoURL = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ddTimeZone = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtAreasServed = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtExternalId = New System.Windows.Forms.TextBox()
        Me.lblExternalId = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(13, 25)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(427, 22)
        Me.txtOrgName.TabIndex = 0
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(10, 70)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(427, 22)
        Me.txtAddress1.TabIndex = 1
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(10, 115)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(427, 22)
        Me.txtAddress2.TabIndex = 2
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(10, 165)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(118, 22)
        Me.txtCity.TabIndex = 3
        '
        'ddState
        '
        Me.ddState.Location = New System.Drawing.Point(138, 165)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(80, 22)
        Me.ddState.TabIndex = 4
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(226, 165)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(126, 22)
        Me.txtZip.TabIndex = 5
        '
        'txtZipExt
        '
        Me.txtZipExt.Location = New System.Drawing.Point(365, 165)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(72, 22)
        Me.txtZipExt.TabIndex = 6
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(10, 215)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(208, 22)
        Me.txtCounty.TabIndex = 7
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(10, 265)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(208, 22)
        Me.txtPhone.TabIndex = 8
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(10, 315)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(427, 22)
        Me.txtEmail.TabIndex = 10
        '
        'txtLogoURL
        '
        Me.txtLogoURL.Location = New System.Drawing.Point(8, 32)
        Me.txtLogoURL.Name = "txtLogoURL"
        Me.txtLogoURL.Size = New System.Drawing.Size(353, 22)
        Me.txtLogoURL.TabIndex = 12
        '
        'txtPayPalEmail
        '
        Me.txtPayPalEmail.Location = New System.Drawing.Point(531, 315)
        Me.txtPayPalEmail.Name = "txtPayPalEmail"
        Me.txtPayPalEmail.Size = New System.Drawing.Size(90, 22)
        Me.txtPayPalEmail.TabIndex = 12
        Me.txtPayPalEmail.Visible = False
        '
        'txtMission
        '
        Me.txtMission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMission.Location = New System.Drawing.Point(3, 3)
        Me.txtMission.Multiline = True
        Me.txtMission.Name = "txtMission"
        Me.txtMission.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMission.Size = New System.Drawing.Size(737, 465)
        Me.txtMission.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Address 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Address 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 14)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 14)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "State/Prov"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(226, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 14)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Zip/Postal Code"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(362, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 14)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Zip Ext"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "County"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 14)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Phone Number"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 14)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "E-Mail Address"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(531, 294)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 14)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Pay Pal E-Mail Address"
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(208, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Web Logo URL"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(12, 530)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(82, 28)
        Me.cmdSave.TabIndex = 27
        Me.cmdSave.Text = "Save"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.AutoSize = True
        Me.cmdClose.Location = New System.Drawing.Point(100, 530)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(81, 28)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "Close"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(223, 244)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 14)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Fax Number"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(223, 265)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(214, 22)
        Me.txtFax.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(531, 344)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 14)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "TPN Vendor Code"
        Me.Label15.Visible = False
        '
        'txtTPNCode
        '
        Me.txtTPNCode.Location = New System.Drawing.Point(531, 365)
        Me.txtTPNCode.Name = "txtTPNCode"
        Me.txtTPNCode.Size = New System.Drawing.Size(90, 22)
        Me.txtTPNCode.TabIndex = 32
        Me.txtTPNCode.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 14)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Organization Name"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 344)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 14)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "Website"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(10, 365)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(427, 22)
        Me.txtWebsite.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(5, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 16)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Report Logo URL"
        '
        'txtReportLogoURL
        '
        Me.txtReportLogoURL.Location = New System.Drawing.Point(8, 73)
        Me.txtReportLogoURL.Name = "txtReportLogoURL"
        Me.txtReportLogoURL.Size = New System.Drawing.Size(357, 22)
        Me.txtReportLogoURL.TabIndex = 36
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(226, 194)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 14)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(226, 215)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(211, 22)
        Me.txtCountry.TabIndex = 38
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(169, 14)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Association Information:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(15, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(751, 498)
        Me.TabControl1.TabIndex = 41
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtExternalId)
        Me.TabPage3.Controls.Add(Me.lblExternalId)
        Me.TabPage3.Controls.Add(Me.ddTimeZone)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.txtCountry)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.txtWebsite)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtTPNCode)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtFax)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtOrgName)
        Me.TabPage3.Controls.Add(Me.txtAddress1)
        Me.TabPage3.Controls.Add(Me.txtAddress2)
        Me.TabPage3.Controls.Add(Me.txtCity)
        Me.TabPage3.Controls.Add(Me.ddState)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.txtZip)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtZipExt)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtCounty)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtPhone)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtEmail)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtPayPalEmail)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(743, 471)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ddTimeZone
        '
        Me.ddTimeZone.FormattingEnabled = True
        Me.ddTimeZone.Location = New System.Drawing.Point(10, 418)
        Me.ddTimeZone.Name = "ddTimeZone"
        Me.ddTimeZone.Size = New System.Drawing.Size(427, 22)
        Me.ddTimeZone.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 396)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Time Zone"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtMission)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(743, 471)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mission Statement"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtAreasServed)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(743, 471)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Areas Served"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtAreasServed
        '
        Me.txtAreasServed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAreasServed.Location = New System.Drawing.Point(3, 3)
        Me.txtAreasServed.Multiline = True
        Me.txtAreasServed.Name = "txtAreasServed"
        Me.txtAreasServed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAreasServed.Size = New System.Drawing.Size(737, 465)
        Me.txtAreasServed.TabIndex = 14
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.txtLogoURL)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.txtReportLogoURL)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(743, 471)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Logo URLs"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtExternalId
        '
        Me.txtExternalId.Location = New System.Drawing.Point(446, 25)
        Me.txtExternalId.Name = "txtExternalId"
        Me.txtExternalId.Size = New System.Drawing.Size(133, 22)
        Me.txtExternalId.TabIndex = 43
        '
        'lblExternalId
        '
        Me.lblExternalId.AutoSize = True
        Me.lblExternalId.Location = New System.Drawing.Point(443, 8)
        Me.lblExternalId.Name = "lblExternalId"
        Me.lblExternalId.Size = New System.Drawing.Size(76, 14)
        Me.lblExternalId.TabIndex = 44
        Me.lblExternalId.Text = "External Id"
        '
        'frmAssociationInfo
        '
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(778, 570)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAssociationInfo"
        Me.Text = "Association Information"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtLogoURL As System.Windows.Forms.TextBox
    Friend WithEvents txtPayPalEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtMission As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTPNCode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtReportLogoURL As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtAreasServed As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ddTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtExternalId As TextBox
    Friend WithEvents lblExternalId As Label
    Friend WithEvents txtWebsite As TextBox
End Class
