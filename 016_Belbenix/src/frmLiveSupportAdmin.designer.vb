<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLiveSupportAdmin
    Inherits WC_WindowsForm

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
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lnkClose = New System.Windows.Forms.LinkLabel()
        Me.txtConversationID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtConversation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgConversations = New System.Windows.Forms.DataGridView()
        Me.SubjectDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatabaseName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatabaseServer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatabaseUsername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatabasePassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserLicenses = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WebRoot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Closed = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ConversationIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsConversations = New System.Data.DataSet()
        Me.ConversationHeader = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgConversations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsConversations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConversationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtConversationID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtConversation)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSend)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtMessage)
        Me.SplitContainer1.Size = New System.Drawing.Size(463, 654)
        Me.SplitContainer1.SplitterDistance = 545
        Me.SplitContainer1.TabIndex = 6
        '
        'lnkClose
        '
        Me.lnkClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkClose.AutoSize = True
        Me.lnkClose.Location = New System.Drawing.Point(322, 35)
        Me.lnkClose.Name = "lnkClose"
        Me.lnkClose.Size = New System.Drawing.Size(127, 14)
        Me.lnkClose.TabIndex = 6
        Me.lnkClose.TabStop = True
        Me.lnkClose.Text = "Close conversation"
        '
        'txtConversationID
        '
        Me.txtConversationID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConversationID.Location = New System.Drawing.Point(300, 10)
        Me.txtConversationID.Name = "txtConversationID"
        Me.txtConversationID.ReadOnly = True
        Me.txtConversationID.Size = New System.Drawing.Size(149, 22)
        Me.txtConversationID.TabIndex = 5
        Me.txtConversationID.Text = "0"
        Me.txtConversationID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Conversation ID:"
        '
        'txtConversation
        '
        Me.txtConversation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConversation.BackColor = System.Drawing.SystemColors.Window
        Me.txtConversation.Location = New System.Drawing.Point(10, 52)
        Me.txtConversation.Multiline = True
        Me.txtConversation.Name = "txtConversation"
        Me.txtConversation.ReadOnly = True
        Me.txtConversation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConversation.Size = New System.Drawing.Size(439, 477)
        Me.txtConversation.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selected Conversation:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Message:"
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Location = New System.Drawing.Point(381, 25)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(68, 66)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Location = New System.Drawing.Point(10, 26)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(365, 65)
        Me.txtMessage.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgConversations)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Size = New System.Drawing.Size(859, 654)
        Me.SplitContainer2.SplitterDistance = 392
        Me.SplitContainer2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Support Conversations:"
        '
        'dgConversations
        '
        Me.dgConversations.AllowUserToAddRows = False
        Me.dgConversations.AllowUserToDeleteRows = False
        Me.dgConversations.AllowUserToOrderColumns = True
        Me.dgConversations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgConversations.AutoGenerateColumns = False
        Me.dgConversations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgConversations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SubjectDataGridViewTextBoxColumn, Me.CustomerName, Me.DatabaseName, Me.DatabaseServer, Me.DatabaseUsername, Me.DatabasePassword, Me.UserLicenses, Me.WebRoot, Me.Closed, Me.ConversationIDDataGridViewTextBoxColumn})
        Me.dgConversations.DataMember = "ConversationHeader"
        Me.dgConversations.DataSource = Me.dsConversations
        Me.dgConversations.Location = New System.Drawing.Point(0, 52)
        Me.dgConversations.Name = "dgConversations"
        Me.dgConversations.ReadOnly = True
        Me.dgConversations.RowHeadersVisible = False
        Me.dgConversations.Size = New System.Drawing.Size(385, 598)
        Me.dgConversations.TabIndex = 1
        '
        'SubjectDataGridViewTextBoxColumn
        '
        Me.SubjectDataGridViewTextBoxColumn.DataPropertyName = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.HeaderText = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.Name = "SubjectDataGridViewTextBoxColumn"
        Me.SubjectDataGridViewTextBoxColumn.ReadOnly = True
        Me.SubjectDataGridViewTextBoxColumn.Width = 400
        '
        'CustomerName
        '
        Me.CustomerName.DataPropertyName = "CustomerName"
        Me.CustomerName.HeaderText = "Customer Name"
        Me.CustomerName.Name = "CustomerName"
        Me.CustomerName.ReadOnly = True
        Me.CustomerName.Width = 250
        '
        'DatabaseName
        '
        Me.DatabaseName.DataPropertyName = "DatabaseName"
        Me.DatabaseName.HeaderText = "Database Name"
        Me.DatabaseName.Name = "DatabaseName"
        Me.DatabaseName.ReadOnly = True
        Me.DatabaseName.Width = 200
        '
        'DatabaseServer
        '
        Me.DatabaseServer.DataPropertyName = "DatabaseServer"
        Me.DatabaseServer.HeaderText = "Database Server"
        Me.DatabaseServer.Name = "DatabaseServer"
        Me.DatabaseServer.ReadOnly = True
        Me.DatabaseServer.Width = 300
        '
        'DatabaseUsername
        '
        Me.DatabaseUsername.DataPropertyName = "DatabaseUsername"
        Me.DatabaseUsername.HeaderText = "Database Username"
        Me.DatabaseUsername.Name = "DatabaseUsername"
        Me.DatabaseUsername.ReadOnly = True
        Me.DatabaseUsername.Width = 200
        '
        'DatabasePassword
        '
        Me.DatabasePassword.DataPropertyName = "DatabasePassword"
        Me.DatabasePassword.HeaderText = "Database Password"
        Me.DatabasePassword.Name = "DatabasePassword"
        Me.DatabasePassword.ReadOnly = True
        Me.DatabasePassword.Visible = False
        '
        'UserLicenses
        '
        Me.UserLicenses.DataPropertyName = "UserLicenses"
        Me.UserLicenses.HeaderText = "User Licenses"
        Me.UserLicenses.Name = "UserLicenses"
        Me.UserLicenses.ReadOnly = True
        '
        'WebRoot
        '
        Me.WebRoot.DataPropertyName = "WebRoot"
        Me.WebRoot.HeaderText = "Web Root"
        Me.WebRoot.Name = "WebRoot"
        Me.WebRoot.ReadOnly = True
        Me.WebRoot.Width = 500
        '
        'Closed
        '
        Me.Closed.DataPropertyName = "Closed"
        Me.Closed.HeaderText = "Closed"
        Me.Closed.Name = "Closed"
        Me.Closed.ReadOnly = True
        Me.Closed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ConversationIDDataGridViewTextBoxColumn
        '
        Me.ConversationIDDataGridViewTextBoxColumn.DataPropertyName = "ConversationID"
        Me.ConversationIDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.ConversationIDDataGridViewTextBoxColumn.Name = "ConversationIDDataGridViewTextBoxColumn"
        Me.ConversationIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'dsConversations
        '
        Me.dsConversations.DataSetName = "dsConversations"
        Me.dsConversations.Tables.AddRange(New System.Data.DataTable() {Me.ConversationHeader})
        '
        'ConversationHeader
        '
        Me.ConversationHeader.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.ConversationHeader.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ConversationID"}, True)})
        Me.ConversationHeader.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn1}
        Me.ConversationHeader.TableName = "ConversationHeader"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "ConversationID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Subject"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "CustomerName"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "UserLicenses"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "DatabaseServer"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "DatabaseName"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "DatabaseUsername"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "DatabasePassword"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "WebRoot"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Closed"
        Me.DataColumn10.DataType = GetType(Boolean)
        '
        'frmLiveSupportAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 654)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmLiveSupportAdmin"
        Me.Text = "Live Support Administration"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgConversations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsConversations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConversationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtConversation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtConversationID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dsConversations As System.Data.DataSet
    Friend WithEvents ConversationHeader As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents dgConversations As System.Windows.Forms.DataGridView
    Friend WithEvents lnkClose As System.Windows.Forms.LinkLabel
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents SubjectDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatabaseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatabaseServer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatabaseUsername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatabasePassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserLicenses As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WebRoot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Closed As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ConversationIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
