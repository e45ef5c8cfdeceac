<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdAgreement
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
    Friend WithEvents lblAgreement As System.Windows.Forms.Label
    Friend WithEvents pgAgreement As System.Windows.Forms.PropertyGrid
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblAgreement = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.pgAgreement = New System.Windows.Forms.PropertyGrid()
        Me.SuspendLayout()
        Me.pgAgreement.Location = New System.Drawing.Point(12, 36)
        Me.pgAgreement.Name = "pgAgreement"
        Me.pgAgreement.Size = New System.Drawing.Size(536, 420)
        Me.Controls.Add(Me.pgAgreement)
        '
        'lblAgreement
        '
        Me.lblAgreement.Location = New System.Drawing.Point(12, 12)
        Me.lblAgreement.Name = "lblAgreement"
        Me.lblAgreement.Size = New System.Drawing.Size(400, 20)
        Me.lblAgreement.Text = ""
        Me.lblAgreement.AutoSize = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(461, 470)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(374, 470)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmAdAgreement
        '
        Me.ClientSize = New System.Drawing.Size(560, 505)
        Me.Controls.Add(Me.lblAgreement)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmAdAgreement"
        Me.Text = "Ad Agreement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
