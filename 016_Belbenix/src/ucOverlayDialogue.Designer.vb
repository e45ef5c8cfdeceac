<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOverlayDialogue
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
        Me.tblDialogContainer = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.tblOverlay = New System.Windows.Forms.TableLayoutPanel()
        Me.tblDialogContainer.SuspendLayout()
        Me.tblOverlay.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblDialogContainer
        '
        Me.tblDialogContainer.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tblDialogContainer.ColumnCount = 1
        Me.tblDialogContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblDialogContainer.Controls.Add(Me.lblMessage, 0, 0)
        Me.tblDialogContainer.Controls.Add(Me.btnOk, 0, 1)
        Me.tblDialogContainer.Location = New System.Drawing.Point(251, 60)
        Me.tblDialogContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.tblDialogContainer.Name = "tblDialogContainer"
        Me.tblDialogContainer.Padding = New System.Windows.Forms.Padding(15)
        Me.tblDialogContainer.RowCount = 2
        Me.tblDialogContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblDialogContainer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblDialogContainer.Size = New System.Drawing.Size(150, 150)
        Me.tblDialogContainer.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(15, 15)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(150, 90)
        Me.lblMessage.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(18, 108)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'tblOverlay
        '
        Me.tblOverlay.BackColor = System.Drawing.SystemColors.Control
        Me.tblOverlay.ColumnCount = 3
        Me.tblOverlay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblOverlay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOverlay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblOverlay.Controls.Add(Me.tblDialogContainer, 1, 1)
        Me.tblOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblOverlay.Location = New System.Drawing.Point(0, 0)
        Me.tblOverlay.Name = "tblOverlay"
        Me.tblOverlay.RowCount = 2
        Me.tblOverlay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tblOverlay.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblOverlay.Size = New System.Drawing.Size(653, 383)
        Me.tblOverlay.TabIndex = 1
        '
        'ucOverlayDialogue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblOverlay)
        Me.Name = "ucOverlayDialogue"
        Me.Size = New System.Drawing.Size(653, 383)
        Me.tblDialogContainer.ResumeLayout(False)
        Me.tblOverlay.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblDialogContainer As TableLayoutPanel
    Friend WithEvents lblMessage As Label
    Friend WithEvents btnOk As Button
    Friend WithEvents tblOverlay As TableLayoutPanel
End Class
