<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileDupCheck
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
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents dgProfiles As System.Windows.Forms.DataGridView
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.dgProfiles = New System.Windows.Forms.DataGridView()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(140, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(480, 20)
        Me.lblMessage.Text = "These existing profiles may be the same person or organization. Continue to create a new profile anyway?"
        Me.lblMessage.AutoSize = True
        '
        'dgProfiles
        '
        Me.dgProfiles.Location = New System.Drawing.Point(12, 40)
        Me.dgProfiles.Name = "dgProfiles"
        Me.dgProfiles.Size = New System.Drawing.Size(600, 160)
        Me.dgProfiles.AllowUserToAddRows = False
        Me.dgProfiles.ReadOnly = True
        Me.dgProfiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(541, 216)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(454, 216)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(80, 24)
        Me.cmdContinue.Text = "Continue"
        '
        'frmProfileDupCheck
        '
        Me.ClientSize = New System.Drawing.Size(640, 252)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgProfiles)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Name = "frmProfileDupCheck"
        Me.Text = "Possible Duplicate Profiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
