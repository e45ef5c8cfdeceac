<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesInsert
#Region "Windows Form Designer generated code"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents rdoInd As System.Windows.Forms.RadioButton
    Public WithEvents rdoOrg As System.Windows.Forms.RadioButton
    Public WithEvents chkMember As System.Windows.Forms.CheckBox
    Public WithEvents chkProspect As System.Windows.Forms.CheckBox
    Public WithEvents txtOrgName As System.Windows.Forms.TextBox
    Public WithEvents lblOrgName As System.Windows.Forms.Label
    Public WithEvents txtPrefix As System.Windows.Forms.TextBox
    Public WithEvents lblPrefix As System.Windows.Forms.Label
    Public WithEvents txtFName As System.Windows.Forms.TextBox
    Public WithEvents lblFName As System.Windows.Forms.Label
    Public WithEvents txtMI As System.Windows.Forms.TextBox
    Public WithEvents lblMI As System.Windows.Forms.Label
    Public WithEvents txtLName As System.Windows.Forms.TextBox
    Public WithEvents lblLName As System.Windows.Forms.Label
    Public WithEvents txtSuffix As System.Windows.Forms.TextBox
    Public WithEvents lblSuffix As System.Windows.Forms.Label
    Public WithEvents txtASF As System.Windows.Forms.TextBox
    Public WithEvents lblASF As System.Windows.Forms.Label
    Public WithEvents txtReportName As System.Windows.Forms.TextBox
    Public WithEvents lblReportName As System.Windows.Forms.Label
    Public WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Public WithEvents lblAddress1 As System.Windows.Forms.Label
    Public WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Public WithEvents lblAddress2 As System.Windows.Forms.Label
    Public WithEvents txtCity As System.Windows.Forms.TextBox
    Public WithEvents lblCity As System.Windows.Forms.Label
    Public WithEvents ddState As System.Windows.Forms.ComboBox
    Public WithEvents lblState As System.Windows.Forms.Label
    Public WithEvents txtZip As System.Windows.Forms.TextBox
    Public WithEvents lblZip As System.Windows.Forms.Label
    Public WithEvents txtCounty As System.Windows.Forms.TextBox
    Public WithEvents lblCounty As System.Windows.Forms.Label
    Public WithEvents txtCountry As System.Windows.Forms.TextBox
    Public WithEvents lblCountry As System.Windows.Forms.Label
    Public WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Public WithEvents lblWorkPhone As System.Windows.Forms.Label
    Public WithEvents txtExt As System.Windows.Forms.TextBox
    Public WithEvents lblExt As System.Windows.Forms.Label
    Public WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Public WithEvents lblHomePhone As System.Windows.Forms.Label
    Public WithEvents txtFax As System.Windows.Forms.TextBox
    Public WithEvents lblFax As System.Windows.Forms.Label
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents lblEmail As System.Windows.Forms.Label
    Public WithEvents txtWebsite As System.Windows.Forms.TextBox
    Public WithEvents lblWebsite As System.Windows.Forms.Label
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rdoInd = New System.Windows.Forms.RadioButton()
        Me.rdoOrg = New System.Windows.Forms.RadioButton()
        Me.chkMember = New System.Windows.Forms.CheckBox()
        Me.chkProspect = New System.Windows.Forms.CheckBox()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.lblOrgName = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.lblFName = New System.Windows.Forms.Label()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.lblMI = New System.Windows.Forms.Label()
        Me.txtLName = New System.Windows.Forms.TextBox()
        Me.lblLName = New System.Windows.Forms.Label()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.lblSuffix = New System.Windows.Forms.Label()
        Me.txtASF = New System.Windows.Forms.TextBox()
        Me.lblASF = New System.Windows.Forms.Label()
        Me.txtReportName = New System.Windows.Forms.TextBox()
        Me.lblReportName = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.lblWorkPhone = New System.Windows.Forms.Label()
        Me.txtExt = New System.Windows.Forms.TextBox()
        Me.lblExt = New System.Windows.Forms.Label()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.lblHomePhone = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rdoInd
        '
        Me.rdoInd.Location = New System.Drawing.Point(140, 12)
        Me.rdoInd.Name = "rdoInd"
        Me.rdoInd.Size = New System.Drawing.Size(260, 20)
        Me.rdoInd.Text = "Individual"
        Me.rdoInd.AutoSize = True
        '
        'rdoOrg
        '
        Me.rdoOrg.Location = New System.Drawing.Point(140, 40)
        Me.rdoOrg.Name = "rdoOrg"
        Me.rdoOrg.Size = New System.Drawing.Size(260, 20)
        Me.rdoOrg.Text = "Organization"
        Me.rdoOrg.AutoSize = True
        '
        'chkMember
        '
        Me.chkMember.Location = New System.Drawing.Point(140, 68)
        Me.chkMember.Name = "chkMember"
        Me.chkMember.Size = New System.Drawing.Size(260, 20)
        Me.chkMember.Text = "Member"
        Me.chkMember.AutoSize = True
        '
        'chkProspect
        '
        Me.chkProspect.Location = New System.Drawing.Point(140, 96)
        Me.chkProspect.Name = "chkProspect"
        Me.chkProspect.Size = New System.Drawing.Size(260, 20)
        Me.chkProspect.Text = "Prospect"
        Me.chkProspect.AutoSize = True
        '
        'lblOrgName
        '
        Me.lblOrgName.AutoSize = True
        Me.lblOrgName.Location = New System.Drawing.Point(12, 127)
        Me.lblOrgName.Name = "lblOrgName"
        Me.lblOrgName.Text = "Organization Name"
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(140, 124)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(260, 20)
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(12, 155)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Text = "Prefix"
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(140, 152)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(260, 20)
        '
        'lblFName
        '
        Me.lblFName.AutoSize = True
        Me.lblFName.Location = New System.Drawing.Point(12, 183)
        Me.lblFName.Name = "lblFName"
        Me.lblFName.Text = "First Name"
        '
        'txtFName
        '
        Me.txtFName.Location = New System.Drawing.Point(140, 180)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(260, 20)
        '
        'lblMI
        '
        Me.lblMI.AutoSize = True
        Me.lblMI.Location = New System.Drawing.Point(12, 211)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Text = "MI"
        '
        'txtMI
        '
        Me.txtMI.Location = New System.Drawing.Point(140, 208)
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(260, 20)
        '
        'lblLName
        '
        Me.lblLName.AutoSize = True
        Me.lblLName.Location = New System.Drawing.Point(12, 239)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Text = "Last Name"
        '
        'txtLName
        '
        Me.txtLName.Location = New System.Drawing.Point(140, 236)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(260, 20)
        '
        'lblSuffix
        '
        Me.lblSuffix.AutoSize = True
        Me.lblSuffix.Location = New System.Drawing.Point(12, 267)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Text = "Suffix"
        '
        'txtSuffix
        '
        Me.txtSuffix.Location = New System.Drawing.Point(140, 264)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(260, 20)
        '
        'lblASF
        '
        Me.lblASF.AutoSize = True
        Me.lblASF.Location = New System.Drawing.Point(12, 295)
        Me.lblASF.Name = "lblASF"
        Me.lblASF.Text = "ASF"
        '
        'txtASF
        '
        Me.txtASF.Location = New System.Drawing.Point(140, 292)
        Me.txtASF.Name = "txtASF"
        Me.txtASF.Size = New System.Drawing.Size(260, 20)
        '
        'lblReportName
        '
        Me.lblReportName.AutoSize = True
        Me.lblReportName.Location = New System.Drawing.Point(12, 323)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Text = "Report Name"
        '
        'txtReportName
        '
        Me.txtReportName.Location = New System.Drawing.Point(140, 320)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(260, 20)
        '
        'lblAddress1
        '
        Me.lblAddress1.AutoSize = True
        Me.lblAddress1.Location = New System.Drawing.Point(12, 351)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Text = "Address 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(140, 348)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(260, 20)
        '
        'lblAddress2
        '
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.Location = New System.Drawing.Point(12, 379)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(140, 376)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(260, 20)
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 407)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(140, 404)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(260, 20)
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 435)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        '
        'ddState
        '
        Me.ddState.Location = New System.Drawing.Point(140, 432)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(260, 20)
        Me.ddState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(12, 463)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Text = "Zip"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(140, 460)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(260, 20)
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(12, 491)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Text = "County"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(140, 488)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(260, 20)
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(12, 519)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(140, 516)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(260, 20)
        '
        'lblWorkPhone
        '
        Me.lblWorkPhone.AutoSize = True
        Me.lblWorkPhone.Location = New System.Drawing.Point(12, 547)
        Me.lblWorkPhone.Name = "lblWorkPhone"
        Me.lblWorkPhone.Text = "Work Phone"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(140, 544)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(260, 20)
        '
        'lblExt
        '
        Me.lblExt.AutoSize = True
        Me.lblExt.Location = New System.Drawing.Point(12, 575)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Text = "Ext"
        '
        'txtExt
        '
        Me.txtExt.Location = New System.Drawing.Point(140, 572)
        Me.txtExt.Name = "txtExt"
        Me.txtExt.Size = New System.Drawing.Size(260, 20)
        '
        'lblHomePhone
        '
        Me.lblHomePhone.AutoSize = True
        Me.lblHomePhone.Location = New System.Drawing.Point(12, 603)
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Text = "Home Phone"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(140, 600)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(260, 20)
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(12, 631)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(140, 628)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(260, 20)
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 659)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(140, 656)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(260, 20)
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Location = New System.Drawing.Point(12, 687)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Text = "Website"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(140, 684)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(260, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 720)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 720)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmProfilesInsert
        '
        Me.ClientSize = New System.Drawing.Size(420, 756)
        Me.Controls.Add(Me.rdoInd)
        Me.Controls.Add(Me.rdoOrg)
        Me.Controls.Add(Me.chkMember)
        Me.Controls.Add(Me.chkProspect)
        Me.Controls.Add(Me.lblOrgName)
        Me.Controls.Add(Me.txtOrgName)
        Me.Controls.Add(Me.lblPrefix)
        Me.Controls.Add(Me.txtPrefix)
        Me.Controls.Add(Me.lblFName)
        Me.Controls.Add(Me.txtFName)
        Me.Controls.Add(Me.lblMI)
        Me.Controls.Add(Me.txtMI)
        Me.Controls.Add(Me.lblLName)
        Me.Controls.Add(Me.txtLName)
        Me.Controls.Add(Me.lblSuffix)
        Me.Controls.Add(Me.txtSuffix)
        Me.Controls.Add(Me.lblASF)
        Me.Controls.Add(Me.txtASF)
        Me.Controls.Add(Me.lblReportName)
        Me.Controls.Add(Me.txtReportName)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.ddState)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.lblWorkPhone)
        Me.Controls.Add(Me.txtWorkPhone)
        Me.Controls.Add(Me.lblExt)
        Me.Controls.Add(Me.txtExt)
        Me.Controls.Add(Me.lblHomePhone)
        Me.Controls.Add(Me.txtHomePhone)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmProfilesInsert"
        Me.Text = "New Profile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
