<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdCampaignOrderCompletedDialog
        Inherits Belbenix.WC_WindowsForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdCampaignOrderCompletedDialog))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteDateCompleted = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtClientProfileID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtOrderDetailsID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddCompletedBy = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkCompleted = New System.Windows.Forms.CheckBox()
        Me.ddBanner = New System.Windows.Forms.ComboBox()
        Me.ddListing = New System.Windows.Forms.ComboBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.chkCancelled = New System.Windows.Forms.CheckBox()
        Me.dteDateCancelled = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpbxCompleted = New System.Windows.Forms.GroupBox()
        Me.grpbxCancelled = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddAdjustmentType = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRefundReason = New System.Windows.Forms.TextBox()
        Me.DsAdjustmentTypes1 = New Belbenix.dsAdjustmentTypes()
        Me.daAdjustmentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.grpbxCompleted.SuspendLayout()
        Me.grpbxCancelled.SuspendLayout()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(215, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date Completed:"
        '
        'dteDateCompleted
        '
        Me.dteDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateCompleted.Location = New System.Drawing.Point(350, 16)
        Me.dteDateCompleted.Name = "dteDateCompleted"
        Me.dteDateCompleted.Size = New System.Drawing.Size(127, 22)
        Me.dteDateCompleted.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Banner:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Listing:"
        '
        'txtClientProfileID
        '
        Me.txtClientProfileID.Location = New System.Drawing.Point(237, 69)
        Me.txtClientProfileID.Name = "txtClientProfileID"
        Me.txtClientProfileID.Size = New System.Drawing.Size(100, 22)
        Me.txtClientProfileID.TabIndex = 1
        Me.txtClientProfileID.Text = "0"
        Me.txtClientProfileID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Profile ID in Client DB:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(18, 371)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtOrderDetailsID
        '
        Me.txtOrderDetailsID.Location = New System.Drawing.Point(237, 12)
        Me.txtOrderDetailsID.Name = "txtOrderDetailsID"
        Me.txtOrderDetailsID.ReadOnly = True
        Me.txtOrderDetailsID.Size = New System.Drawing.Size(99, 22)
        Me.txtOrderDetailsID.TabIndex = 10
        Me.txtOrderDetailsID.Text = "0"
        Me.txtOrderDetailsID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Order Details ID:"
        '
        'ddCompletedBy
        '
        Me.ddCompletedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCompletedBy.FormattingEnabled = True
        Me.ddCompletedBy.Location = New System.Drawing.Point(237, 41)
        Me.ddCompletedBy.Name = "ddCompletedBy"
        Me.ddCompletedBy.Size = New System.Drawing.Size(452, 22)
        Me.ddCompletedBy.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Completed By:"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Location = New System.Drawing.Point(238, 153)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(452, 22)
        Me.txtURL.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 156)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 14)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "URL:"
        '
        'chkCompleted
        '
        Me.chkCompleted.AutoSize = True
        Me.chkCompleted.Checked = True
        Me.chkCompleted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCompleted.Location = New System.Drawing.Point(6, 21)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(94, 18)
        Me.chkCompleted.TabIndex = 15
        Me.chkCompleted.Text = "Completed"
        Me.chkCompleted.UseVisualStyleBackColor = True
        '
        'ddBanner
        '
        Me.ddBanner.FormattingEnabled = True
        Me.ddBanner.Location = New System.Drawing.Point(237, 97)
        Me.ddBanner.Name = "ddBanner"
        Me.ddBanner.Size = New System.Drawing.Size(453, 22)
        Me.ddBanner.TabIndex = 16
        '
        'ddListing
        '
        Me.ddListing.FormattingEnabled = True
        Me.ddListing.Location = New System.Drawing.Point(238, 125)
        Me.ddListing.Name = "ddListing"
        Me.ddListing.Size = New System.Drawing.Size(453, 22)
        Me.ddListing.TabIndex = 17
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(99, 371)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'chkCancelled
        '
        Me.chkCancelled.AutoSize = True
        Me.chkCancelled.Location = New System.Drawing.Point(6, 21)
        Me.chkCancelled.Name = "chkCancelled"
        Me.chkCancelled.Size = New System.Drawing.Size(87, 18)
        Me.chkCancelled.TabIndex = 19
        Me.chkCancelled.Text = "Cancelled"
        Me.chkCancelled.UseVisualStyleBackColor = True
        '
        'dteDateCancelled
        '
        Me.dteDateCancelled.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateCancelled.Location = New System.Drawing.Point(351, 16)
        Me.dteDateCancelled.Name = "dteDateCancelled"
        Me.dteDateCancelled.Size = New System.Drawing.Size(127, 22)
        Me.dteDateCancelled.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(215, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 14)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Date Cancelled:"
        '
        'grpbxCompleted
        '
        Me.grpbxCompleted.Controls.Add(Me.dteDateCompleted)
        Me.grpbxCompleted.Controls.Add(Me.Label1)
        Me.grpbxCompleted.Controls.Add(Me.chkCompleted)
        Me.grpbxCompleted.Location = New System.Drawing.Point(19, 181)
        Me.grpbxCompleted.Name = "grpbxCompleted"
        Me.grpbxCompleted.Size = New System.Drawing.Size(597, 46)
        Me.grpbxCompleted.TabIndex = 22
        Me.grpbxCompleted.TabStop = False
        Me.grpbxCompleted.Text = "Completed"
        '
        'grpbxCancelled
        '
        Me.grpbxCancelled.Controls.Add(Me.Label9)
        Me.grpbxCancelled.Controls.Add(Me.ddAdjustmentType)
        Me.grpbxCancelled.Controls.Add(Me.Label10)
        Me.grpbxCancelled.Controls.Add(Me.txtRefundReason)
        Me.grpbxCancelled.Controls.Add(Me.chkCancelled)
        Me.grpbxCancelled.Controls.Add(Me.dteDateCancelled)
        Me.grpbxCancelled.Controls.Add(Me.Label8)
        Me.grpbxCancelled.Location = New System.Drawing.Point(20, 233)
        Me.grpbxCancelled.Name = "grpbxCancelled"
        Me.grpbxCancelled.Size = New System.Drawing.Size(596, 111)
        Me.grpbxCancelled.TabIndex = 23
        Me.grpbxCancelled.TabStop = False
        Me.grpbxCancelled.Text = "Cancelled"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 14)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Adjustment Type:"
        '
        'ddAdjustmentType
        '
        Me.ddAdjustmentType.DataSource = Me.DsAdjustmentTypes1
        Me.ddAdjustmentType.DisplayMember = "AdjustmentType.AdjustmentType"
        Me.ddAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdjustmentType.FormattingEnabled = True
        Me.ddAdjustmentType.Location = New System.Drawing.Point(217, 77)
        Me.ddAdjustmentType.Name = "ddAdjustmentType"
        Me.ddAdjustmentType.Size = New System.Drawing.Size(360, 22)
        Me.ddAdjustmentType.TabIndex = 24
        Me.ddAdjustmentType.ValueMember = "AdjustmentType.AdjustmentTypeID"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(158, 14)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Adjustment Description:"
        '
        'txtRefundReason
        '
        Me.txtRefundReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRefundReason.Location = New System.Drawing.Point(217, 48)
        Me.txtRefundReason.Name = "txtRefundReason"
        Me.txtRefundReason.Size = New System.Drawing.Size(360, 22)
        Me.txtRefundReason.TabIndex = 22
        '
        'DsAdjustmentTypes1
        '
        Me.DsAdjustmentTypes1.DataSetName = "dsAdjustmentTypes"
        Me.DsAdjustmentTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daAdjustmentTypes
        '
        Me.daAdjustmentTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAdjustmentTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daAdjustmentTypes.SelectCommand = Me.SqlCommand2
        Me.daAdjustmentTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdjustmentType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AdjustmentTypeID", "AdjustmentTypeID"), New System.Data.Common.DataColumnMapping("AdjustmentType", "AdjustmentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daAdjustmentTypes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT AdjustmentTypeID, AdjustmentType, Descr, GLAccountNum, NormalBalance, Dat" & _
    "eCreated, DateChanged FROM AdjustmentType"
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", System.Data.SqlDbType.Int, 4, "AdjustmentTypeID")})
        '
        'frmAdCampaignOrderCompletedDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 400)
        Me.Controls.Add(Me.grpbxCancelled)
        Me.Controls.Add(Me.grpbxCompleted)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.ddListing)
        Me.Controls.Add(Me.ddBanner)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddCompletedBy)
        Me.Controls.Add(Me.txtOrderDetailsID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtClientProfileID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmAdCampaignOrderCompletedDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Completed/Cancelled Dialog"
        Me.grpbxCompleted.ResumeLayout(False)
        Me.grpbxCompleted.PerformLayout()
        Me.grpbxCancelled.ResumeLayout(False)
        Me.grpbxCancelled.PerformLayout()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteDateCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtClientProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtOrderDetailsID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddCompletedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents ddBanner As System.Windows.Forms.ComboBox
    Friend WithEvents ddListing As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkCancelled As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateCancelled As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpbxCompleted As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxCancelled As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddAdjustmentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRefundReason As System.Windows.Forms.TextBox
    Friend WithEvents DsAdjustmentTypes1 As Belbenix.dsAdjustmentTypes
    Friend WithEvents daAdjustmentTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
End Class
