<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReferralInsert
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
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
    Public WithEvents lblProfileID As System.Windows.Forms.Label
    Public WithEvents txtProfileName As System.Windows.Forms.TextBox
    Public WithEvents lblProfileName As System.Windows.Forms.Label
    Public WithEvents ddReferralType As System.Windows.Forms.ComboBox
    Public WithEvents lblReferralType As System.Windows.Forms.Label
    Public WithEvents dteReferralDate As System.Windows.Forms.DateTimePicker
    Public WithEvents lblReferralDate As System.Windows.Forms.Label
    Public WithEvents numReferralCount As System.Windows.Forms.NumericUpDown
    Public WithEvents lblReferralCount As System.Windows.Forms.Label
    Public WithEvents txtNotes As System.Windows.Forms.TextBox
    Public WithEvents lblNotes As System.Windows.Forms.Label
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.ddReferralType = New System.Windows.Forms.ComboBox()
        Me.lblReferralType = New System.Windows.Forms.Label()
        Me.dteReferralDate = New System.Windows.Forms.DateTimePicker()
        Me.lblReferralDate = New System.Windows.Forms.Label()
        Me.numReferralCount = New System.Windows.Forms.NumericUpDown()
        Me.lblReferralCount = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProfileID
        '
        Me.lblProfileID.AutoSize = True
        Me.lblProfileID.Location = New System.Drawing.Point(12, 15)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Text = "Profile ID"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(140, 12)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.Size = New System.Drawing.Size(260, 20)
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Location = New System.Drawing.Point(12, 43)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Text = "Profile"
        '
        'txtProfileName
        '
        Me.txtProfileName.Location = New System.Drawing.Point(140, 40)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(260, 20)
        '
        'lblReferralType
        '
        Me.lblReferralType.AutoSize = True
        Me.lblReferralType.Location = New System.Drawing.Point(12, 71)
        Me.lblReferralType.Name = "lblReferralType"
        Me.lblReferralType.Text = "Referral Type"
        '
        'ddReferralType
        '
        Me.ddReferralType.Location = New System.Drawing.Point(140, 68)
        Me.ddReferralType.Name = "ddReferralType"
        Me.ddReferralType.Size = New System.Drawing.Size(260, 20)
        Me.ddReferralType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblReferralDate
        '
        Me.lblReferralDate.AutoSize = True
        Me.lblReferralDate.Location = New System.Drawing.Point(12, 99)
        Me.lblReferralDate.Name = "lblReferralDate"
        Me.lblReferralDate.Text = "Referral Date"
        '
        'dteReferralDate
        '
        Me.dteReferralDate.Location = New System.Drawing.Point(140, 96)
        Me.dteReferralDate.Name = "dteReferralDate"
        Me.dteReferralDate.Size = New System.Drawing.Size(260, 20)
        '
        'lblReferralCount
        '
        Me.lblReferralCount.AutoSize = True
        Me.lblReferralCount.Location = New System.Drawing.Point(12, 127)
        Me.lblReferralCount.Name = "lblReferralCount"
        Me.lblReferralCount.Text = "Count"
        '
        'numReferralCount
        '
        Me.numReferralCount.Location = New System.Drawing.Point(140, 124)
        Me.numReferralCount.Name = "numReferralCount"
        Me.numReferralCount.Size = New System.Drawing.Size(260, 20)
        Me.numReferralCount.DecimalPlaces = 2
        Me.numReferralCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numReferralCount.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(12, 155)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(140, 152)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(260, 60)
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 228)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 228)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmReferralInsert
        '
        Me.ClientSize = New System.Drawing.Size(420, 264)
        Me.Controls.Add(Me.lblProfileID)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.lblReferralType)
        Me.Controls.Add(Me.ddReferralType)
        Me.Controls.Add(Me.lblReferralDate)
        Me.Controls.Add(Me.dteReferralDate)
        Me.Controls.Add(Me.lblReferralCount)
        Me.Controls.Add(Me.numReferralCount)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmReferralInsert"
        Me.Text = "New Referral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
