<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaxStatus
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

    Friend WithEvents cmdStatus As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents lnkAccountDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents lstvFaxStatus As System.Windows.Forms.ListView
    Friend WithEvents ddFaxItems As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdViewFax As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.cmdStatus = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkAccountDetails = New System.Windows.Forms.LinkLabel()
        Me.lstvFaxStatus = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ddFaxItems = New System.Windows.Forms.ComboBox()
        Me.cmdViewFax = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(448, 0)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(64, 22)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.Visible = False
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(512, 0)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(64, 22)
        Me.txtUsername.TabIndex = 1
        Me.txtUsername.Visible = False
        '
        'cmdStatus
        '
        Me.cmdStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStatus.Location = New System.Drawing.Point(512, 56)
        Me.cmdStatus.Name = "cmdStatus"
        Me.cmdStatus.Size = New System.Drawing.Size(120, 24)
        Me.cmdStatus.TabIndex = 9
        Me.cmdStatus.Text = "Refresh"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Location = New System.Drawing.Point(8, 80)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(752, 24)
        Me.lblStatus.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "FAX STATUS"
        '
        'lnkAccountDetails
        '
        Me.lnkAccountDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAccountDetails.Location = New System.Drawing.Point(636, 8)
        Me.lnkAccountDetails.Name = "lnkAccountDetails"
        Me.lnkAccountDetails.Size = New System.Drawing.Size(136, 23)
        Me.lnkAccountDetails.TabIndex = 12
        Me.lnkAccountDetails.TabStop = True
        Me.lnkAccountDetails.Text = "Fax Account Details"
        Me.lnkAccountDetails.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lstvFaxStatus
        '
        Me.lstvFaxStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvFaxStatus.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader8, Me.ColumnHeader10})
        Me.lstvFaxStatus.FullRowSelect = True
        Me.lstvFaxStatus.Location = New System.Drawing.Point(8, 104)
        Me.lstvFaxStatus.MultiSelect = False
        Me.lstvFaxStatus.Name = "lstvFaxStatus"
        Me.lstvFaxStatus.Size = New System.Drawing.Size(752, 440)
        Me.lstvFaxStatus.TabIndex = 13
        Me.lstvFaxStatus.UseCompatibleStateImageBehavior = False
        Me.lstvFaxStatus.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Submit Time"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Destination Fax"
        Me.ColumnHeader2.Width = 180
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Pages"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Status"
        Me.ColumnHeader8.Width = 200
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Transaction ID"
        Me.ColumnHeader10.Width = 200
        '
        'ddFaxItems
        '
        Me.ddFaxItems.Items.AddRange(New Object() {"20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddFaxItems.Location = New System.Drawing.Point(144, 56)
        Me.ddFaxItems.Name = "ddFaxItems"
        Me.ddFaxItems.Size = New System.Drawing.Size(64, 22)
        Me.ddFaxItems.TabIndex = 14
        Me.ddFaxItems.Text = "100"
        '
        'cmdViewFax
        '
        Me.cmdViewFax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewFax.Location = New System.Drawing.Point(640, 56)
        Me.cmdViewFax.Name = "cmdViewFax"
        Me.cmdViewFax.Size = New System.Drawing.Size(120, 24)
        Me.cmdViewFax.TabIndex = 17
        Me.cmdViewFax.Text = "View Fax"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 23)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "View Status of Last"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Faxes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFaxStatus
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdViewFax)
        Me.Controls.Add(Me.ddFaxItems)
        Me.Controls.Add(Me.lstvFaxStatus)
        Me.Controls.Add(Me.lnkAccountDetails)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdStatus)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtPassword)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmFaxStatus"
        Me.Text = "Fax Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
