<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMainTabIndividualSection
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpIndividual = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'grpIndividual
        '
        Me.grpIndividual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpIndividual.Location = New System.Drawing.Point(0, 0)
        Me.grpIndividual.Name = "grpIndividual"
        Me.grpIndividual.Size = New System.Drawing.Size(750, 110)
        Me.grpIndividual.TabIndex = 0
        Me.grpIndividual.TabStop = False
        Me.grpIndividual.Text = "Individual Info"
        '
        'ucMainTabIndividualSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpIndividual)
        Me.Name = "ucMainTabIndividualSection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpIndividual As System.Windows.Forms.GroupBox

End Class
