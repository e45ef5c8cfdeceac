<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberActivityMain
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
    Friend WithEvents txtActivityID As System.Windows.Forms.TextBox
    Friend WithEvents lblActivityID As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents ddActivityType As System.Windows.Forms.ComboBox
    Friend WithEvents lblActivityType As System.Windows.Forms.Label
    Friend WithEvents dteActivityDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblActivityDate As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtActivityID = New System.Windows.Forms.TextBox()
        Me.lblActivityID = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.ddActivityType = New System.Windows.Forms.ComboBox()
        Me.lblActivityType = New System.Windows.Forms.Label()
        Me.dteActivityDate = New System.Windows.Forms.DateTimePicker()
        Me.lblActivityDate = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblActivityID
        '
        Me.lblActivityID.AutoSize = True
        Me.lblActivityID.Location = New System.Drawing.Point(12, 15)
        Me.lblActivityID.Name = "lblActivityID"
        Me.lblActivityID.Text = "Activity ID"
        '
        'txtActivityID
        '
        Me.txtActivityID.Location = New System.Drawing.Point(140, 12)
        Me.txtActivityID.Name = "txtActivityID"
        Me.txtActivityID.Size = New System.Drawing.Size(260, 20)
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
        'lblActivityType
        '
        Me.lblActivityType.AutoSize = True
        Me.lblActivityType.Location = New System.Drawing.Point(12, 71)
        Me.lblActivityType.Name = "lblActivityType"
        Me.lblActivityType.Text = "Activity Type"
        '
        'ddActivityType
        '
        Me.ddActivityType.Location = New System.Drawing.Point(140, 68)
        Me.ddActivityType.Name = "ddActivityType"
        Me.ddActivityType.Size = New System.Drawing.Size(260, 20)
        Me.ddActivityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblActivityDate
        '
        Me.lblActivityDate.AutoSize = True
        Me.lblActivityDate.Location = New System.Drawing.Point(12, 99)
        Me.lblActivityDate.Name = "lblActivityDate"
        Me.lblActivityDate.Text = "Activity Date"
        '
        'dteActivityDate
        '
        Me.dteActivityDate.Location = New System.Drawing.Point(140, 96)
        Me.dteActivityDate.Name = "dteActivityDate"
        Me.dteActivityDate.Size = New System.Drawing.Size(260, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 127)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 124)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(260, 60)
        Me.txtDescr.Multiline = True
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 200)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 200)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmMemberActivityMain
        '
        Me.ClientSize = New System.Drawing.Size(420, 236)
        Me.Controls.Add(Me.lblActivityID)
        Me.Controls.Add(Me.txtActivityID)
        Me.Controls.Add(Me.lblProfileID)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.lblActivityType)
        Me.Controls.Add(Me.ddActivityType)
        Me.Controls.Add(Me.lblActivityDate)
        Me.Controls.Add(Me.dteActivityDate)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmMemberActivityMain"
        Me.Text = "Member Activity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
