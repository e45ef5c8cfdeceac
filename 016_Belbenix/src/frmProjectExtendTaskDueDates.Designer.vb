Partial Class frmProjectExtendTaskDueDates
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExtend As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtProjectID As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdExtend = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.txtProjectID = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'txtDays
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtDays, "06_Tasks\061_Tasks\ExtendProjectDueDates.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDays, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDays.Location = New System.Drawing.Point(16, 56)
        Me.txtDays.Name = "txtDays"
        Me.HelpProvider1.SetShowHelp(Me.txtDays, True)
        Me.txtDays.Size = New System.Drawing.Size(100, 22)
        Me.txtDays.TabIndex = 0
        Me.txtDays.Text = "1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Extend all Task Date Due fields by the following number of days:"
        '
        'cmdExtend
        '
        Me.HelpProvider1.SetHelpKeyword(Me.cmdExtend, "06_Tasks\061_Tasks\ExtendProjectDueDates.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdExtend, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdExtend.Location = New System.Drawing.Point(16, 96)
        Me.cmdExtend.Name = "cmdExtend"
        Me.HelpProvider1.SetShowHelp(Me.cmdExtend, True)
        Me.cmdExtend.Size = New System.Drawing.Size(96, 23)
        Me.cmdExtend.TabIndex = 2
        Me.cmdExtend.Text = "Run"
        '
        'cmdClose
        '
        Me.HelpProvider1.SetHelpKeyword(Me.cmdClose, "06_Tasks\061_Tasks\ExtendProjectDueDates.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdClose.Location = New System.Drawing.Point(120, 96)
        Me.cmdClose.Name = "cmdClose"
        Me.HelpProvider1.SetShowHelp(Me.cmdClose, True)
        Me.cmdClose.Size = New System.Drawing.Size(96, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        '
        'txtProjectID
        '
        Me.txtProjectID.Location = New System.Drawing.Point(192, 56)
        Me.txtProjectID.Name = "txtProjectID"
        Me.txtProjectID.Size = New System.Drawing.Size(100, 22)
        Me.txtProjectID.TabIndex = 4
        Me.txtProjectID.Text = "0"
        Me.txtProjectID.Visible = False
        '
        'frmProjectExtendTaskDueDates
        '
        Me.ClientSize = New System.Drawing.Size(312, 122)
        Me.Controls.Add(Me.txtProjectID)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdExtend)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDays)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "06_Tasks\061_Tasks\ExtendProjectDueDates.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "frmProjectExtendTaskDueDates"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extend Task Due Dates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
