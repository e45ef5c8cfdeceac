<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlertsInsert
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents rdoClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpen As System.Windows.Forms.RadioButton
    Friend WithEvents txtOpen As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdoClosed = New System.Windows.Forms.RadioButton()
        Me.rdoOpen = New System.Windows.Forms.RadioButton()
        Me.txtOpen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(16, 120)
        Me.txtDescr.MaxLength = 4000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(736, 336)
        Me.txtDescr.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 16)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Alert Text"
        '
        'rdoClosed
        '
        Me.rdoClosed.Location = New System.Drawing.Point(120, 64)
        Me.rdoClosed.Name = "rdoClosed"
        Me.rdoClosed.Size = New System.Drawing.Size(104, 24)
        Me.rdoClosed.TabIndex = 52
        Me.rdoClosed.Text = "Closed"
        '
        'rdoOpen
        '
        Me.rdoOpen.Checked = True
        Me.rdoOpen.Location = New System.Drawing.Point(16, 64)
        Me.rdoOpen.Name = "rdoOpen"
        Me.rdoOpen.Size = New System.Drawing.Size(104, 24)
        Me.rdoOpen.TabIndex = 51
        Me.rdoOpen.TabStop = True
        Me.rdoOpen.Text = "Open"
        '
        'txtOpen
        '
        Me.txtOpen.Location = New System.Drawing.Point(248, 64)
        Me.txtOpen.Name = "txtOpen"
        Me.txtOpen.Size = New System.Drawing.Size(100, 22)
        Me.txtOpen.TabIndex = 53
        Me.txtOpen.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "INSERT A NEW ALERT"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(16, 464)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 23)
        Me.cmdSave.TabIndex = 55
        Me.cmdSave.Text = "Save"
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(152, 464)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(120, 23)
        Me.cmdDone.TabIndex = 56
        Me.cmdDone.Text = "Done"
        '
        'frmAlertsInsert
        '
        Me.ClientSize = New System.Drawing.Size(776, 506)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOpen)
        Me.Controls.Add(Me.rdoClosed)
        Me.Controls.Add(Me.rdoOpen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescr)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAlertsInsert"
        Me.Text = "Insert Alerts"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
