<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMembershipLevelChange
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.lblPrompt2 = New System.Windows.Forms.Label()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.tblFromTo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblToMlName = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFromMlName = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tblFromTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButton1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rdoYes, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPrompt2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPrompt, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tblFromTo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnContinue, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(454, 237)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioButton1.Location = New System.Drawing.Point(30, 151)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(20, 0, 0, 15)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(414, 17)
        Me.RadioButton1.TabIndex = 13
        Me.RadioButton1.Text = "No, I will manually update all information for this profile"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'rdoYes
        '
        Me.rdoYes.AutoSize = True
        Me.rdoYes.Checked = True
        Me.rdoYes.Location = New System.Drawing.Point(30, 129)
        Me.rdoYes.Margin = New System.Windows.Forms.Padding(20, 0, 0, 5)
        Me.rdoYes.Name = "rdoYes"
        Me.rdoYes.Size = New System.Drawing.Size(361, 17)
        Me.rdoYes.TabIndex = 12
        Me.rdoYes.TabStop = True
        Me.rdoYes.Text = "Yes, update all information to reflect the profile's new Membership Level"
        Me.rdoYes.UseVisualStyleBackColor = True
        '
        'lblPrompt2
        '
        Me.lblPrompt2.AutoSize = True
        Me.lblPrompt2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrompt2.Location = New System.Drawing.Point(10, 88)
        Me.lblPrompt2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.lblPrompt2.Name = "lblPrompt2"
        Me.lblPrompt2.Size = New System.Drawing.Size(434, 26)
        Me.lblPrompt2.TabIndex = 11
        Me.lblPrompt2.Text = "Would you like to update all Billing, Affiliation Code, and Listing information ba" & _
    "sed on the new Membership Level settings?"
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrompt.Location = New System.Drawing.Point(10, 10)
        Me.lblPrompt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(434, 26)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "NOTE: The profile change you are saving will result in the profile being placed i" & _
    "nto a new Membership Level. "
        '
        'tblFromTo
        '
        Me.tblFromTo.AutoSize = True
        Me.tblFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblFromTo.ColumnCount = 2
        Me.tblFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblFromTo.Controls.Add(Me.lblTo, 0, 1)
        Me.tblFromTo.Controls.Add(Me.lblToMlName, 1, 1)
        Me.tblFromTo.Controls.Add(Me.lblFrom, 0, 0)
        Me.tblFromTo.Controls.Add(Me.lblFromMlName, 1, 0)
        Me.tblFromTo.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblFromTo.Location = New System.Drawing.Point(30, 44)
        Me.tblFromTo.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.tblFromTo.Name = "tblFromTo"
        Me.tblFromTo.RowCount = 2
        Me.tblFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblFromTo.Size = New System.Drawing.Size(77, 44)
        Me.tblFromTo.TabIndex = 4
        '
        'lblToMlName
        '
        Me.lblToMlName.AutoSize = True
        Me.lblToMlName.Location = New System.Drawing.Point(44, 16)
        Me.lblToMlName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.lblToMlName.Name = "lblToMlName"
        Me.lblToMlName.Size = New System.Drawing.Size(23, 13)
        Me.lblToMlName.TabIndex = 5
        Me.lblToMlName.Text = "To:"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTo.Location = New System.Drawing.Point(0, 16)
        Me.lblTo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(44, 13)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "New:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFromMlName
        '
        Me.lblFromMlName.AutoSize = True
        Me.lblFromMlName.Location = New System.Drawing.Point(44, 0)
        Me.lblFromMlName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblFromMlName.Name = "lblFromMlName"
        Me.lblFromMlName.Size = New System.Drawing.Size(33, 13)
        Me.lblFromMlName.TabIndex = 3
        Me.lblFromMlName.Text = "From:"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFrom.Location = New System.Drawing.Point(0, 0)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(44, 13)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "Current:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnContinue
        '
        Me.btnContinue.AutoSize = True
        Me.btnContinue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnContinue.Location = New System.Drawing.Point(30, 183)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Padding = New System.Windows.Forms.Padding(15, 0, 15, 0)
        Me.btnContinue.Size = New System.Drawing.Size(89, 23)
        Me.btnContinue.TabIndex = 14
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'frmMembershipLevelChange
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(454, 237)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(458, 275)
        Me.Name = "frmMembershipLevelChange"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Membership Level Change"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tblFromTo.ResumeLayout(False)
        Me.tblFromTo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblPrompt As Label
    Friend WithEvents tblFromTo As TableLayoutPanel
    Friend WithEvents lblToMlName As Label
    Friend WithEvents lblTo As Label
    Friend WithEvents lblFromMlName As Label
    Friend WithEvents lblFrom As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents rdoYes As RadioButton
    Friend WithEvents lblPrompt2 As Label
    Friend WithEvents btnContinue As Button
End Class
