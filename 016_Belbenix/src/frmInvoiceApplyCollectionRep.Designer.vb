Partial Class frmInvoiceApplyCollectionRep
   Inherits WC_WindowsForm

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()
   End Sub

   'Form overrides dispose to clean up the component list.
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         If components IsNot Nothing Then
            components.Dispose()
         End If
      End If
      MyBase.Dispose(disposing)
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
   Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
   Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
   Friend WithEvents DsUsers1 As Belbenix.dsUsers
   Friend WithEvents cmdApply As System.Windows.Forms.Button
   Friend WithEvents cmdCancel As System.Windows.Forms.Button
   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.ddUsers = New System.Windows.Forms.ComboBox()
        Me.DsUsers1 = New Belbenix.dsUsers()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddUsers
        '
        Me.ddUsers.DataSource = Me.DsUsers1
        Me.ddUsers.DisplayMember = "Users.UserName"
        Me.ddUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddUsers.Location = New System.Drawing.Point(16, 40)
        Me.ddUsers.Name = "ddUsers"
        Me.ddUsers.Size = New System.Drawing.Size(320, 22)
        Me.ddUsers.TabIndex = 0
        Me.ddUsers.ValueMember = "Users.UserNum"
        '
        'DsUsers1
        '
        Me.DsUsers1.DataSetName = "dsUsers"
        Me.DsUsers1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Collection Rep"
        '
        'daUsers
        '
        Me.daUsers.SelectCommand = Me.SqlSelectCommand1
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT UserName, UserNum FROM Users"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(16, 72)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(96, 72)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'frmInvoiceApplyCollectionRep
        '
        Me.ClientSize = New System.Drawing.Size(368, 106)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddUsers)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmInvoiceApplyCollectionRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apply Collection Rep"
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ddUsers As System.Windows.Forms.ComboBox
End Class
