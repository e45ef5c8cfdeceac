<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPropertiesProfileType
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pgProfileType As System.Windows.Forms.PropertyGrid
    Friend WithEvents lblOwners As System.Windows.Forms.Label
    Friend WithEvents lblManagementCompanies As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pgProfileType = New System.Windows.Forms.PropertyGrid()
        Me.lblOwners = New System.Windows.Forms.Label()
        Me.lblManagementCompanies = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblOwners.AutoSize = True
        Me.lblOwners.Location = New System.Drawing.Point(8, 8)
        Me.lblOwners.Name = "lblOwners"
        Me.lblOwners.Text = "Owners: [None]"
        Me.Controls.Add(Me.lblOwners)
        Me.lblManagementCompanies.AutoSize = True
        Me.lblManagementCompanies.Location = New System.Drawing.Point(8, 30)
        Me.lblManagementCompanies.Name = "lblManagementCompanies"
        Me.lblManagementCompanies.Text = "Management companies: [None]"
        Me.Controls.Add(Me.lblManagementCompanies)
        Me.pgProfileType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgProfileType.Location = New System.Drawing.Point(8, 58)
        Me.pgProfileType.Name = "pgProfileType"
        Me.pgProfileType.Size = New System.Drawing.Size(480, 308)
        Me.pgProfileType.ToolbarVisible = False
        Me.Controls.Add(Me.pgProfileType)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "ucPropertiesProfileType"
        Me.Size = New System.Drawing.Size(500, 380)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
