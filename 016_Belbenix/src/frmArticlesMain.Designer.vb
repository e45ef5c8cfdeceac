<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticlesMain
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
    Public WithEvents txtSQLText As System.Windows.Forms.TextBox
    Friend WithEvents dgArticles As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.dgArticles = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSQLText
        '
        Me.txtSQLText.Location = New System.Drawing.Point(140, 12)
        Me.txtSQLText.Name = "txtSQLText"
        Me.txtSQLText.Size = New System.Drawing.Size(600, 20)
        '
        'dgArticles
        '
        Me.dgArticles.Location = New System.Drawing.Point(12, 40)
        Me.dgArticles.Name = "dgArticles"
        Me.dgArticles.Size = New System.Drawing.Size(720, 160)
        Me.dgArticles.AllowUserToAddRows = False
        Me.dgArticles.ReadOnly = True
        Me.dgArticles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(661, 216)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(574, 216)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmArticlesMain
        '
        Me.ClientSize = New System.Drawing.Size(760, 252)
        Me.Controls.Add(Me.txtSQLText)
        Me.Controls.Add(Me.dgArticles)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmArticlesMain"
        Me.Text = "Articles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
