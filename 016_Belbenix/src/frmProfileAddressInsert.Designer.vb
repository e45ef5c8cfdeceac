<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileAddressInsert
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
    Friend WithEvents lblASF As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents ddAddressType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddressType As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents lblZipExt As System.Windows.Forms.Label
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblASF = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.ddAddressType = New System.Windows.Forms.ComboBox()
        Me.lblAddressType = New System.Windows.Forms.Label()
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
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblASF
        '
        Me.lblASF.Location = New System.Drawing.Point(140, 12)
        Me.lblASF.Name = "lblASF"
        Me.lblASF.Size = New System.Drawing.Size(260, 20)
        Me.lblASF.Text = ""
        Me.lblASF.AutoSize = True
        '
        'lblProfileID
        '
        Me.lblProfileID.AutoSize = True
        Me.lblProfileID.Location = New System.Drawing.Point(12, 43)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Text = "Profile ID"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(140, 40)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.Size = New System.Drawing.Size(260, 20)
        '
        'lblAddressType
        '
        Me.lblAddressType.AutoSize = True
        Me.lblAddressType.Location = New System.Drawing.Point(12, 71)
        Me.lblAddressType.Name = "lblAddressType"
        Me.lblAddressType.Text = "Address Type"
        '
        'ddAddressType
        '
        Me.ddAddressType.Location = New System.Drawing.Point(140, 68)
        Me.ddAddressType.Name = "ddAddressType"
        Me.ddAddressType.Size = New System.Drawing.Size(260, 20)
        Me.ddAddressType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblAddress1
        '
        Me.lblAddress1.AutoSize = True
        Me.lblAddress1.Location = New System.Drawing.Point(12, 99)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Text = "Address 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(140, 96)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(260, 20)
        '
        'lblAddress2
        '
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.Location = New System.Drawing.Point(12, 127)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(140, 124)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(260, 20)
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 155)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(140, 152)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(260, 20)
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 183)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        '
        'ddState
        '
        Me.ddState.Location = New System.Drawing.Point(140, 180)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(260, 20)
        Me.ddState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(12, 211)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Text = "Zip"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(140, 208)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(260, 20)
        '
        'lblZipExt
        '
        Me.lblZipExt.AutoSize = True
        Me.lblZipExt.Location = New System.Drawing.Point(12, 239)
        Me.lblZipExt.Name = "lblZipExt"
        Me.lblZipExt.Text = "Zip Ext"
        '
        'txtZipExt
        '
        Me.txtZipExt.Location = New System.Drawing.Point(140, 236)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(260, 20)
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(12, 267)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Text = "County"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(140, 264)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(260, 20)
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(12, 295)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(140, 292)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(260, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 328)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 328)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmProfileAddressInsert
        '
        Me.ClientSize = New System.Drawing.Size(420, 364)
        Me.Controls.Add(Me.lblASF)
        Me.Controls.Add(Me.lblProfileID)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.lblAddressType)
        Me.Controls.Add(Me.ddAddressType)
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
        Me.Controls.Add(Me.lblZipExt)
        Me.Controls.Add(Me.txtZipExt)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmProfileAddressInsert"
        Me.Text = "New Profile Address"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
