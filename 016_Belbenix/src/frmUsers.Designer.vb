<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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
    Friend WithEvents chkShowInactive As System.Windows.Forms.CheckBox
    Friend WithEvents dgUsers As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkShowInactive = New System.Windows.Forms.CheckBox()
        Me.dgUsers = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkShowInactive
        '
        Me.chkShowInactive.Location = New System.Drawing.Point(140, 12)
        Me.chkShowInactive.Name = "chkShowInactive"
        Me.chkShowInactive.Size = New System.Drawing.Size(600, 20)
        Me.chkShowInactive.Text = "Show inactive users"
        Me.chkShowInactive.AutoSize = True
        '
        'dgUsers
        '
        Me.dgUsers.Location = New System.Drawing.Point(12, 40)
        Me.dgUsers.Name = "dgUsers"
        Me.dgUsers.Size = New System.Drawing.Size(720, 160)
        Me.dgUsers.AllowUserToAddRows = False
        Me.dgUsers.ReadOnly = True
        Me.dgUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(661, 216)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(574, 216)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(80, 24)
        Me.cmdRefresh.Text = "Refresh"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(487, 216)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(80, 24)
        Me.cmdNew.Text = "New User"
        '
        'frmUsers
        '
        Me.ClientSize = New System.Drawing.Size(760, 252)
        Me.Controls.Add(Me.chkShowInactive)
        Me.Controls.Add(Me.dgUsers)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.cmdNew)
        Me.Name = "frmUsers"
        Me.Text = "Users"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
