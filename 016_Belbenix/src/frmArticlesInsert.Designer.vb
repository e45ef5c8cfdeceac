<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticlesInsert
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteArticleDate = New System.Windows.Forms.DateTimePicker()
        Me.ddArticleType = New System.Windows.Forms.ComboBox()
        Me.txtLongDescr = New System.Windows.Forms.TextBox()
        Me.txtShortDescr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.chkHeadline = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(24, 464)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(128, 23)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "Save"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(296, 464)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 23)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Cancel"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(160, 464)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(128, 23)
        Me.cmdDone.TabIndex = 24
        Me.cmdDone.Text = "Done"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(424, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "CREATE A NEW ARTICLE:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(152, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 16)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Article Type"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 16)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Long Description"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Article Date"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Short Description"
        '
        'dteArticleDate
        '
        Me.dteArticleDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteArticleDate.Location = New System.Drawing.Point(16, 96)
        Me.dteArticleDate.Name = "dteArticleDate"
        Me.dteArticleDate.Size = New System.Drawing.Size(120, 22)
        Me.dteArticleDate.TabIndex = 55
        '
        'ddArticleType
        '
        Me.ddArticleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddArticleType.Location = New System.Drawing.Point(152, 96)
        Me.ddArticleType.Name = "ddArticleType"
        Me.ddArticleType.Size = New System.Drawing.Size(304, 22)
        Me.ddArticleType.TabIndex = 54
        '
        'txtLongDescr
        '
        Me.txtLongDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLongDescr.Location = New System.Drawing.Point(16, 200)
        Me.txtLongDescr.Multiline = True
        Me.txtLongDescr.Name = "txtLongDescr"
        Me.txtLongDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLongDescr.Size = New System.Drawing.Size(736, 256)
        Me.txtLongDescr.TabIndex = 53
        '
        'txtShortDescr
        '
        Me.txtShortDescr.Location = New System.Drawing.Point(16, 48)
        Me.txtShortDescr.Name = "txtShortDescr"
        Me.txtShortDescr.Size = New System.Drawing.Size(736, 22)
        Me.txtShortDescr.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(16, 144)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 60
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(152, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "End Date"
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(152, 144)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 62
        '
        'chkHeadline
        '
        Me.chkHeadline.Location = New System.Drawing.Point(304, 144)
        Me.chkHeadline.Name = "chkHeadline"
        Me.chkHeadline.Size = New System.Drawing.Size(144, 24)
        Me.chkHeadline.TabIndex = 70
        Me.chkHeadline.Text = "Headline Article"
        '
        'frmArticlesInsert
        '
        Me.ClientSize = New System.Drawing.Size(776, 506)
        Me.Controls.Add(Me.chkHeadline)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteArticleDate)
        Me.Controls.Add(Me.ddArticleType)
        Me.Controls.Add(Me.txtLongDescr)
        Me.Controls.Add(Me.txtShortDescr)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmArticlesInsert"
        Me.Text = "New Article"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteArticleDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddArticleType As System.Windows.Forms.ComboBox
    Friend WithEvents txtShortDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtLongDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkHeadline As CheckBox
End Class
