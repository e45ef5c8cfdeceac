<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdUnitTypeAvailability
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdUnitTypeAvailability))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstAvailableAdUnitTypes = New System.Windows.Forms.ListBox()
        Me.lstAssignedAdUnitTypes = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddAgreement = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAdQuantityPerUnitType = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(377, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assign Ad Unit Types to Clients"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(419, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Assigned Ad Unit Types"
        '
        'lstAvailableAdUnitTypes
        '
        Me.lstAvailableAdUnitTypes.FormattingEnabled = True
        Me.lstAvailableAdUnitTypes.ItemHeight = 14
        Me.lstAvailableAdUnitTypes.Location = New System.Drawing.Point(20, 113)
        Me.lstAvailableAdUnitTypes.Name = "lstAvailableAdUnitTypes"
        Me.lstAvailableAdUnitTypes.Size = New System.Drawing.Size(261, 158)
        Me.lstAvailableAdUnitTypes.TabIndex = 5
        '
        'lstAssignedAdUnitTypes
        '
        Me.lstAssignedAdUnitTypes.FormattingEnabled = True
        Me.lstAssignedAdUnitTypes.ItemHeight = 14
        Me.lstAssignedAdUnitTypes.Location = New System.Drawing.Point(422, 113)
        Me.lstAssignedAdUnitTypes.Name = "lstAssignedAdUnitTypes"
        Me.lstAssignedAdUnitTypes.Size = New System.Drawing.Size(261, 158)
        Me.lstAssignedAdUnitTypes.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Available Ad Unit Types"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(322, 196)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(58, 23)
        Me.cmdRemove.TabIndex = 8
        Me.cmdRemove.Text = "<<"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(322, 151)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(58, 23)
        Me.cmdAdd.TabIndex = 9
        Me.cmdAdd.Text = ">>"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(527, 289)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(608, 289)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 14)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "Ad Agreement"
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
        'ddAgreement
        '
        Me.ddAgreement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAgreement.FormattingEnabled = True
        Me.ddAgreement.Location = New System.Drawing.Point(20, 62)
        Me.ddAgreement.Name = "ddAgreement"
        Me.ddAgreement.Size = New System.Drawing.Size(663, 22)
        Me.ddAgreement.TabIndex = 186
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 275)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(169, 14)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "Ad Quantity Per Unit Type"
        '
        'txtAdQuantityPerUnitType
        '
        Me.txtAdQuantityPerUnitType.Location = New System.Drawing.Point(22, 292)
        Me.txtAdQuantityPerUnitType.Name = "txtAdQuantityPerUnitType"
        Me.txtAdQuantityPerUnitType.Size = New System.Drawing.Size(100, 22)
        Me.txtAdQuantityPerUnitType.TabIndex = 188
        '
        'frmAdUnitTypeAvailability
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(695, 324)
        Me.Controls.Add(Me.txtAdQuantityPerUnitType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddAgreement)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.lstAssignedAdUnitTypes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstAvailableAdUnitTypes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAdUnitTypeAvailability"
        Me.Text = "Assign Ad Unit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstAvailableAdUnitTypes As System.Windows.Forms.ListBox
    Friend WithEvents lstAssignedAdUnitTypes As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ddAgreement As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAdQuantityPerUnitType As System.Windows.Forms.TextBox
End Class
