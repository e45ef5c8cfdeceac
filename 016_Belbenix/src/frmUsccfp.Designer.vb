<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsccfp
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsccfp))
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtContactFirstName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtContactLastName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtContactTitle = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRequestedPassword = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lnkLogin = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtContactPhone = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.numUSChamberId = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tcUsChamber = New System.Windows.Forms.TabControl()
        Me.tpAgreement = New System.Windows.Forms.TabPage()
        Me.wbAgreement = New System.Windows.Forms.WebBrowser()
        Me.tpContactInfo = New System.Windows.Forms.TabPage()
        Me.tpMemberFormula = New System.Windows.Forms.TabPage()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.txtMemberFormula = New System.Windows.Forms.TextBox()
        Me.chkOverrideMemberFormula = New System.Windows.Forms.CheckBox()
        Me.lnkHelp = New System.Windows.Forms.LinkLabel()
        CType(Me.numUSChamberId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcUsChamber.SuspendLayout()
        Me.tpAgreement.SuspendLayout()
        Me.tpContactInfo.SuspendLayout()
        Me.tpMemberFormula.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(742, 622)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 28)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtOrgName
        '
        Me.txtOrgName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrgName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrgName.Location = New System.Drawing.Point(227, 47)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(550, 26)
        Me.txtOrgName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Org Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Contact First Name"
        '
        'txtContactFirstName
        '
        Me.txtContactFirstName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactFirstName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactFirstName.Location = New System.Drawing.Point(227, 79)
        Me.txtContactFirstName.Name = "txtContactFirstName"
        Me.txtContactFirstName.Size = New System.Drawing.Size(550, 26)
        Me.txtContactFirstName.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Contact Last Name"
        '
        'txtContactLastName
        '
        Me.txtContactLastName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactLastName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactLastName.Location = New System.Drawing.Point(227, 111)
        Me.txtContactLastName.Name = "txtContactLastName"
        Me.txtContactLastName.Size = New System.Drawing.Size(550, 26)
        Me.txtContactLastName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Partner Login Email"
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactEmail.Location = New System.Drawing.Point(227, 143)
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.Size = New System.Drawing.Size(550, 26)
        Me.txtContactEmail.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Address 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(227, 274)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(550, 26)
        Me.txtAddress1.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(227, 306)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(550, 26)
        Me.txtAddress2.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 341)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 18)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(227, 338)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(550, 26)
        Me.txtCity.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 373)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 18)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "State/Province"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 405)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Zip/Postal Code"
        '
        'txtZip
        '
        Me.txtZip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZip.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(227, 402)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(297, 26)
        Me.txtZip.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 437)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 18)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Zip Ext"
        '
        'txtZipExt
        '
        Me.txtZipExt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZipExt.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZipExt.Location = New System.Drawing.Point(227, 434)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(297, 26)
        Me.txtZipExt.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 18)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Contact Title"
        '
        'txtContactTitle
        '
        Me.txtContactTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactTitle.Location = New System.Drawing.Point(227, 210)
        Me.txtContactTitle.Name = "txtContactTitle"
        Me.txtContactTitle.Size = New System.Drawing.Size(550, 26)
        Me.txtContactTitle.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 18)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Partner Password"
        '
        'txtRequestedPassword
        '
        Me.txtRequestedPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRequestedPassword.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequestedPassword.Location = New System.Drawing.Point(227, 175)
        Me.txtRequestedPassword.Name = "txtRequestedPassword"
        Me.txtRequestedPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRequestedPassword.Size = New System.Drawing.Size(297, 26)
        Me.txtRequestedPassword.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 501)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 18)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Website"
        '
        'txtWebsite
        '
        Me.txtWebsite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebsite.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.Location = New System.Drawing.Point(227, 498)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(550, 26)
        Me.txtWebsite.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(389, 18)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "U.S. Chamber Federation Partnership Program"
        '
        'chkEnable
        '
        Me.chkEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEnable.AutoSize = True
        Me.chkEnable.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEnable.Location = New System.Drawing.Point(25, 622)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(233, 22)
        Me.chkEnable.TabIndex = 28
        Me.chkEnable.Text = "I Agree to the above terms"
        Me.chkEnable.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 469)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 18)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(227, 466)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(550, 26)
        Me.txtCountry.TabIndex = 34
        '
        'lnkLogin
        '
        Me.lnkLogin.AutoSize = True
        Me.lnkLogin.Location = New System.Drawing.Point(627, 178)
        Me.lnkLogin.Name = "lnkLogin"
        Me.lnkLogin.Size = New System.Drawing.Size(111, 18)
        Me.lnkLogin.TabIndex = 30
        Me.lnkLogin.TabStop = True
        Me.lnkLogin.Text = "Partner Log in"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 245)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 18)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Contact Phone"
        '
        'txtContactPhone
        '
        Me.txtContactPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactPhone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPhone.Location = New System.Drawing.Point(227, 242)
        Me.txtContactPhone.Name = "txtContactPhone"
        Me.txtContactPhone.Size = New System.Drawing.Size(550, 26)
        Me.txtContactPhone.TabIndex = 32
        '
        'ddState
        '
        Me.ddState.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddState.FormattingEnabled = True
        Me.ddState.Location = New System.Drawing.Point(227, 370)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(81, 26)
        Me.ddState.TabIndex = 31
        '
        'numUSChamberId
        '
        Me.numUSChamberId.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUSChamberId.Location = New System.Drawing.Point(227, 15)
        Me.numUSChamberId.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.numUSChamberId.Name = "numUSChamberId"
        Me.numUSChamberId.Size = New System.Drawing.Size(153, 26)
        Me.numUSChamberId.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(123, 18)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "US Chamber ID"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(387, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(381, 18)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "(Please enter your U.S. Chamber Id if you have it)"
        '
        'tcUsChamber
        '
        Me.tcUsChamber.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcUsChamber.Controls.Add(Me.tpAgreement)
        Me.tcUsChamber.Controls.Add(Me.tpContactInfo)
        Me.tcUsChamber.Controls.Add(Me.tpMemberFormula)
        Me.tcUsChamber.Location = New System.Drawing.Point(21, 48)
        Me.tcUsChamber.Name = "tcUsChamber"
        Me.tcUsChamber.SelectedIndex = 0
        Me.tcUsChamber.Size = New System.Drawing.Size(818, 568)
        Me.tcUsChamber.TabIndex = 37
        '
        'tpAgreement
        '
        Me.tpAgreement.Controls.Add(Me.wbAgreement)
        Me.tpAgreement.Location = New System.Drawing.Point(4, 27)
        Me.tpAgreement.Name = "tpAgreement"
        Me.tpAgreement.Size = New System.Drawing.Size(810, 537)
        Me.tpAgreement.TabIndex = 2
        Me.tpAgreement.Text = "Partnership Agreement"
        Me.tpAgreement.UseVisualStyleBackColor = True
        '
        'wbAgreement
        '
        Me.wbAgreement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbAgreement.Location = New System.Drawing.Point(0, 0)
        Me.wbAgreement.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbAgreement.Name = "wbAgreement"
        Me.wbAgreement.Size = New System.Drawing.Size(810, 537)
        Me.wbAgreement.TabIndex = 29
        Me.wbAgreement.Url = New System.Uri("https://www.uschamberfederation.com/PelnovelSyncAgreement.html", System.UriKind.Absolute)
        '
        'tpContactInfo
        '
        Me.tpContactInfo.Controls.Add(Me.Label15)
        Me.tpContactInfo.Controls.Add(Me.Label18)
        Me.tpContactInfo.Controls.Add(Me.Label7)
        Me.tpContactInfo.Controls.Add(Me.Label16)
        Me.tpContactInfo.Controls.Add(Me.Label8)
        Me.tpContactInfo.Controls.Add(Me.txtCountry)
        Me.tpContactInfo.Controls.Add(Me.txtCity)
        Me.tpContactInfo.Controls.Add(Me.lnkLogin)
        Me.tpContactInfo.Controls.Add(Me.txtZip)
        Me.tpContactInfo.Controls.Add(Me.Label17)
        Me.tpContactInfo.Controls.Add(Me.Label6)
        Me.tpContactInfo.Controls.Add(Me.txtContactPhone)
        Me.tpContactInfo.Controls.Add(Me.Label9)
        Me.tpContactInfo.Controls.Add(Me.ddState)
        Me.tpContactInfo.Controls.Add(Me.txtAddress2)
        Me.tpContactInfo.Controls.Add(Me.numUSChamberId)
        Me.tpContactInfo.Controls.Add(Me.txtZipExt)
        Me.tpContactInfo.Controls.Add(Me.Label5)
        Me.tpContactInfo.Controls.Add(Me.Label1)
        Me.tpContactInfo.Controls.Add(Me.Label10)
        Me.tpContactInfo.Controls.Add(Me.txtOrgName)
        Me.tpContactInfo.Controls.Add(Me.txtAddress1)
        Me.tpContactInfo.Controls.Add(Me.txtContactFirstName)
        Me.tpContactInfo.Controls.Add(Me.txtContactTitle)
        Me.tpContactInfo.Controls.Add(Me.Label13)
        Me.tpContactInfo.Controls.Add(Me.Label4)
        Me.tpContactInfo.Controls.Add(Me.Label2)
        Me.tpContactInfo.Controls.Add(Me.Label11)
        Me.tpContactInfo.Controls.Add(Me.txtWebsite)
        Me.tpContactInfo.Controls.Add(Me.txtContactEmail)
        Me.tpContactInfo.Controls.Add(Me.txtContactLastName)
        Me.tpContactInfo.Controls.Add(Me.txtRequestedPassword)
        Me.tpContactInfo.Controls.Add(Me.Label12)
        Me.tpContactInfo.Controls.Add(Me.Label3)
        Me.tpContactInfo.Location = New System.Drawing.Point(4, 27)
        Me.tpContactInfo.Name = "tpContactInfo"
        Me.tpContactInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tpContactInfo.Size = New System.Drawing.Size(810, 530)
        Me.tpContactInfo.TabIndex = 0
        Me.tpContactInfo.Text = "Contact Info"
        Me.tpContactInfo.UseVisualStyleBackColor = True
        '
        'tpMemberFormula
        '
        Me.tpMemberFormula.Controls.Add(Me.btnValidate)
        Me.tpMemberFormula.Controls.Add(Me.txtMemberFormula)
        Me.tpMemberFormula.Controls.Add(Me.chkOverrideMemberFormula)
        Me.tpMemberFormula.Location = New System.Drawing.Point(4, 27)
        Me.tpMemberFormula.Name = "tpMemberFormula"
        Me.tpMemberFormula.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMemberFormula.Size = New System.Drawing.Size(810, 479)
        Me.tpMemberFormula.TabIndex = 1
        Me.tpMemberFormula.Text = "Member Formula Override"
        Me.tpMemberFormula.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.Location = New System.Drawing.Point(595, 96)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(160, 23)
        Me.btnValidate.TabIndex = 2
        Me.btnValidate.Text = "Validate Formula"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'txtMemberFormula
        '
        Me.txtMemberFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemberFormula.Enabled = False
        Me.txtMemberFormula.Location = New System.Drawing.Point(15, 125)
        Me.txtMemberFormula.Multiline = True
        Me.txtMemberFormula.Name = "txtMemberFormula"
        Me.txtMemberFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemberFormula.Size = New System.Drawing.Size(776, 332)
        Me.txtMemberFormula.TabIndex = 1
        '
        'chkOverrideMemberFormula
        '
        Me.chkOverrideMemberFormula.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOverrideMemberFormula.Location = New System.Drawing.Point(15, 16)
        Me.chkOverrideMemberFormula.Name = "chkOverrideMemberFormula"
        Me.chkOverrideMemberFormula.Size = New System.Drawing.Size(743, 69)
        Me.chkOverrideMemberFormula.TabIndex = 0
        Me.chkOverrideMemberFormula.Text = resources.GetString("chkOverrideMemberFormula.Text")
        Me.chkOverrideMemberFormula.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkOverrideMemberFormula.UseVisualStyleBackColor = True
        '
        'lnkHelp
        '
        Me.lnkHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHelp.AutoSize = True
        Me.lnkHelp.Location = New System.Drawing.Point(795, 13)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(40, 18)
        Me.lnkHelp.TabIndex = 38
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "Help"
        '
        'frmUsccfp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 660)
        Me.Controls.Add(Me.lnkHelp)
        Me.Controls.Add(Me.tcUsChamber)
        Me.Controls.Add(Me.chkEnable)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmUsccfp"
        Me.Text = "U.S. Chamber of Commerce Federation Partnership Program"
        CType(Me.numUSChamberId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcUsChamber.ResumeLayout(False)
        Me.tpAgreement.ResumeLayout(False)
        Me.tpContactInfo.ResumeLayout(False)
        Me.tpContactInfo.PerformLayout()
        Me.tpMemberFormula.ResumeLayout(False)
        Me.tpMemberFormula.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtContactFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtContactLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRequestedPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents numUSChamberId As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtContactPhone As System.Windows.Forms.TextBox
    Friend WithEvents lnkLogin As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tcUsChamber As System.Windows.Forms.TabControl
    Friend WithEvents tpContactInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpMemberFormula As System.Windows.Forms.TabPage
    Friend WithEvents txtMemberFormula As System.Windows.Forms.TextBox
    Friend WithEvents chkOverrideMemberFormula As System.Windows.Forms.CheckBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents rtxtHelp As System.Windows.Forms.RichTextBox
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents tpAgreement As System.Windows.Forms.TabPage
    Friend WithEvents wbAgreement As System.Windows.Forms.WebBrowser
End Class
