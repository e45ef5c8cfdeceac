<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainVoterVoice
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
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents dgOfficials As System.Windows.Forms.DataGridView
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.dgOfficials = New System.Windows.Forms.DataGridView()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(140, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(560, 20)
        Me.lblStatus.Text = ""
        Me.lblStatus.AutoSize = True
        '
        'dgOfficials
        '
        Me.dgOfficials.Location = New System.Drawing.Point(12, 40)
        Me.dgOfficials.Name = "dgOfficials"
        Me.dgOfficials.Size = New System.Drawing.Size(680, 160)
        Me.dgOfficials.AllowUserToAddRows = False
        Me.dgOfficials.ReadOnly = True
        Me.dgOfficials.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(621, 216)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(80, 24)
        Me.cmdRefresh.Text = "Refresh"
        '
        'frmProfilesMainVoterVoice
        '
        Me.ClientSize = New System.Drawing.Size(720, 252)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.dgOfficials)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Name = "frmProfilesMainVoterVoice"
        Me.Text = "Voter Voice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
