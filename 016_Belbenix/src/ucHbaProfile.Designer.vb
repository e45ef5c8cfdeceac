<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHbaProfile
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pgProfileType As System.Windows.Forms.PropertyGrid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pgProfileType = New System.Windows.Forms.PropertyGrid()
        Me.SuspendLayout()
        Me.pgProfileType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgProfileType.Location = New System.Drawing.Point(8, 8)
        Me.pgProfileType.Name = "pgProfileType"
        Me.pgProfileType.Size = New System.Drawing.Size(480, 358)
        Me.pgProfileType.ToolbarVisible = False
        Me.Controls.Add(Me.pgProfileType)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "ucHbaProfile"
        Me.Size = New System.Drawing.Size(500, 380)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
