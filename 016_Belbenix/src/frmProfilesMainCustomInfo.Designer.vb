<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainCustomInfo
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
    Friend WithEvents dgCustomFields As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgCustomFields = New System.Windows.Forms.DataGridView()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'dgCustomFields
        '
        Me.dgCustomFields.Location = New System.Drawing.Point(12, 12)
        Me.dgCustomFields.Name = "dgCustomFields"
        Me.dgCustomFields.Size = New System.Drawing.Size(680, 160)
        Me.dgCustomFields.AllowUserToAddRows = False
        Me.dgCustomFields.ReadOnly = True
        Me.dgCustomFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(621, 188)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save Custom Info"
        '
        'frmProfilesMainCustomInfo
        '
        Me.ClientSize = New System.Drawing.Size(720, 224)
        Me.Controls.Add(Me.dgCustomFields)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmProfilesMainCustomInfo"
        Me.Text = "Custom Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
