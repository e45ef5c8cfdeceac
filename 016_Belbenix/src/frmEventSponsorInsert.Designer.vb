<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventSponsorInsert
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
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEventName As System.Windows.Forms.TextBox
    Friend WithEvents txtEventID As System.Windows.Forms.TextBox
    Friend WithEvents txtSponsorMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtProfileName = New System.Windows.Forms.TextBox
        Me.cmdProfileLookUp = New System.Windows.Forms.Button
        Me.lblProfileID = New System.Windows.Forms.Label
        Me.txtProfileID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtEventName = New System.Windows.Forms.TextBox
        Me.txtEventID = New System.Windows.Forms.TextBox
        Me.txtSponsorMessage = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdDone = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SuspendLayout()
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileName.Location = New System.Drawing.Point(152, 56)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(600, 22)
        Me.txtProfileName.TabIndex = 67
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(104, 56)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 64
        Me.cmdProfileLookUp.Text = "..."
        '
        'lblProfileID
        '
        Me.lblProfileID.Location = New System.Drawing.Point(16, 40)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Size = New System.Drawing.Size(64, 16)
        Me.lblProfileID.TabIndex = 66
        Me.lblProfileID.Text = "Profile ID"
        Me.lblProfileID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(16, 56)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(88, 22)
        Me.txtProfileID.TabIndex = 65
        Me.txtProfileID.Text = "0"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 16)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "NEW EVENT SPONSOR"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "Event ID"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEventName
        '
        Me.txtEventName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEventName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEventName.Location = New System.Drawing.Point(152, 104)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.ReadOnly = True
        Me.txtEventName.Size = New System.Drawing.Size(600, 22)
        Me.txtEventName.TabIndex = 137
        '
        'txtEventID
        '
        Me.txtEventID.Location = New System.Drawing.Point(16, 104)
        Me.txtEventID.Name = "txtEventID"
        Me.txtEventID.ReadOnly = True
        Me.txtEventID.Size = New System.Drawing.Size(88, 22)
        Me.txtEventID.TabIndex = 136
        Me.txtEventID.Text = "0"
        '
        'txtSponsorMessage
        '
        Me.txtSponsorMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSponsorMessage.Location = New System.Drawing.Point(16, 160)
        Me.txtSponsorMessage.Multiline = True
        Me.txtSponsorMessage.Name = "txtSponsorMessage"
        Me.txtSponsorMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSponsorMessage.Size = New System.Drawing.Size(736, 344)
        Me.txtSponsorMessage.TabIndex = 139
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 16)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "Sponsor Message"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(304, 512)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(136, 23)
        Me.cmdCancel.TabIndex = 143
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(160, 512)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(136, 23)
        Me.cmdDone.TabIndex = 142
        Me.cmdDone.Text = "Done"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(16, 512)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(136, 23)
        Me.cmdSave.TabIndex = 141
        Me.cmdSave.Text = "Save"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'frmEventSponsorInsert
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSponsorMessage)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtEventName)
        Me.Controls.Add(Me.txtEventID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.cmdProfileLookUp)
        Me.Controls.Add(Me.lblProfileID)
        Me.Controls.Add(Me.txtProfileID)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEventSponsorInsert"
        Me.Text = "New Event Sponsor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
