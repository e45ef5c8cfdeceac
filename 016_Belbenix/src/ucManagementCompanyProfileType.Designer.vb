<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucManagementCompanyProfileType
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pgProfileType As System.Windows.Forms.PropertyGrid
    Friend WithEvents lblNumberUnitsMemberValue As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsNonMemberValue As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pgProfileType = New System.Windows.Forms.PropertyGrid()
        Me.lblNumberUnitsMemberValue = New System.Windows.Forms.Label()
        Me.lblNumberUnitsNonMemberValue = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblNumberUnitsMemberValue.AutoSize = True
        Me.lblNumberUnitsMemberValue.Location = New System.Drawing.Point(8, 8)
        Me.lblNumberUnitsMemberValue.Name = "lblNumberUnitsMemberValue"
        Me.lblNumberUnitsMemberValue.Text = "Member units: [None]"
        Me.Controls.Add(Me.lblNumberUnitsMemberValue)
        Me.lblNumberUnitsNonMemberValue.AutoSize = True
        Me.lblNumberUnitsNonMemberValue.Location = New System.Drawing.Point(8, 30)
        Me.lblNumberUnitsNonMemberValue.Name = "lblNumberUnitsNonMemberValue"
        Me.lblNumberUnitsNonMemberValue.Text = "Non-member units: [None]"
        Me.Controls.Add(Me.lblNumberUnitsNonMemberValue)
        Me.pgProfileType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgProfileType.Location = New System.Drawing.Point(8, 58)
        Me.pgProfileType.Name = "pgProfileType"
        Me.pgProfileType.Size = New System.Drawing.Size(480, 308)
        Me.pgProfileType.ToolbarVisible = False
        Me.Controls.Add(Me.pgProfileType)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "ucManagementCompanyProfileType"
        Me.Size = New System.Drawing.Size(500, 380)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
