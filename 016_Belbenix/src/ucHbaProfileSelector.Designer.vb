<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHbaProfileSelector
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
        Me.chklstMembershipTypes = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chklstBusinessActivities = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chklstDollarVolumes = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chklstNumberOfUnits = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chklstMembershipStatus = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'chklstMembershipTypes
        '
        Me.chklstMembershipTypes.CheckOnClick = True
        Me.chklstMembershipTypes.FormattingEnabled = True
        Me.chklstMembershipTypes.Location = New System.Drawing.Point(10, 28)
        Me.chklstMembershipTypes.Name = "chklstMembershipTypes"
        Me.chklstMembershipTypes.Size = New System.Drawing.Size(261, 154)
        Me.chklstMembershipTypes.TabIndex = 0
        Me.chklstMembershipTypes.ThreeDCheckBoxes = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Membership Types"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(277, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Business Activities"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'chklstBusinessActivities
        '
        Me.chklstBusinessActivities.CheckOnClick = True
        Me.chklstBusinessActivities.FormattingEnabled = True
        Me.chklstBusinessActivities.Location = New System.Drawing.Point(277, 28)
        Me.chklstBusinessActivities.Name = "chklstBusinessActivities"
        Me.chklstBusinessActivities.Size = New System.Drawing.Size(261, 154)
        Me.chklstBusinessActivities.TabIndex = 2
        Me.chklstBusinessActivities.ThreeDCheckBoxes = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(808, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Dollar Volumes"
        '
        'chklstDollarVolumes
        '
        Me.chklstDollarVolumes.CheckOnClick = True
        Me.chklstDollarVolumes.FormattingEnabled = True
        Me.chklstDollarVolumes.Location = New System.Drawing.Point(811, 28)
        Me.chklstDollarVolumes.Name = "chklstDollarVolumes"
        Me.chklstDollarVolumes.Size = New System.Drawing.Size(261, 154)
        Me.chklstDollarVolumes.TabIndex = 4
        Me.chklstDollarVolumes.ThreeDCheckBoxes = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1075, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Number of Units"
        '
        'chklstNumberOfUnits
        '
        Me.chklstNumberOfUnits.CheckOnClick = True
        Me.chklstNumberOfUnits.FormattingEnabled = True
        Me.chklstNumberOfUnits.Location = New System.Drawing.Point(1078, 28)
        Me.chklstNumberOfUnits.Name = "chklstNumberOfUnits"
        Me.chklstNumberOfUnits.Size = New System.Drawing.Size(261, 154)
        Me.chklstNumberOfUnits.TabIndex = 6
        Me.chklstNumberOfUnits.ThreeDCheckBoxes = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(544, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Membership Status"
        Me.Label5.UseCompatibleTextRendering = True
        '
        'chklstMembershipStatus
        '
        Me.chklstMembershipStatus.CheckOnClick = True
        Me.chklstMembershipStatus.FormattingEnabled = True
        Me.chklstMembershipStatus.Location = New System.Drawing.Point(544, 28)
        Me.chklstMembershipStatus.Name = "chklstMembershipStatus"
        Me.chklstMembershipStatus.Size = New System.Drawing.Size(261, 154)
        Me.chklstMembershipStatus.TabIndex = 8
        Me.chklstMembershipStatus.ThreeDCheckBoxes = True
        '
        'ucHbaProfileSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chklstMembershipStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chklstNumberOfUnits)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chklstDollarVolumes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chklstBusinessActivities)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chklstMembershipTypes)
        Me.Name = "ucHbaProfileSelector"
        Me.Size = New System.Drawing.Size(1357, 200)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chklstMembershipTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chklstBusinessActivities As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chklstDollarVolumes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chklstNumberOfUnits As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chklstMembershipStatus As System.Windows.Forms.CheckedListBox

End Class
