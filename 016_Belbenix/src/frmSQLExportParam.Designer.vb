<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSQLExportParam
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
        Me.ddDataType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtParameterName = New System.Windows.Forms.TextBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdoStatic = New System.Windows.Forms.RadioButton()
        Me.rdoDynamic = New System.Windows.Forms.RadioButton()
        Me.grpPickList = New System.Windows.Forms.GroupBox()
        Me.grpDynamic = New System.Windows.Forms.GroupBox()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.grpStatic = New System.Windows.Forms.GroupBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtPickListItem = New System.Windows.Forms.TextBox()
        Me.lstPickList = New System.Windows.Forms.ListBox()
        Me.txtParameterDescription = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpPickList.SuspendLayout()
        Me.grpDynamic.SuspendLayout()
        Me.grpStatic.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddDataType
        '
        Me.ddDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDataType.FormattingEnabled = True
        Me.ddDataType.Items.AddRange(New Object() {"String", "Number", "Date", "Boolean"})
        Me.ddDataType.Location = New System.Drawing.Point(31, 117)
        Me.ddDataType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ddDataType.Name = "ddDataType"
        Me.ddDataType.Size = New System.Drawing.Size(165, 22)
        Me.ddDataType.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Parameter Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data Type"
        '
        'txtParameterName
        '
        Me.txtParameterName.Location = New System.Drawing.Point(29, 32)
        Me.txtParameterName.Name = "txtParameterName"
        Me.txtParameterName.Size = New System.Drawing.Size(548, 22)
        Me.txtParameterName.TabIndex = 0
        '
        'cmdAccept
        '
        Me.cmdAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAccept.Location = New System.Drawing.Point(27, 509)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 4
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(108, 509)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "@"
        '
        'rdoStatic
        '
        Me.rdoStatic.AutoSize = True
        Me.rdoStatic.Checked = True
        Me.rdoStatic.Location = New System.Drawing.Point(14, 21)
        Me.rdoStatic.Name = "rdoStatic"
        Me.rdoStatic.Size = New System.Drawing.Size(114, 18)
        Me.rdoStatic.TabIndex = 0
        Me.rdoStatic.TabStop = True
        Me.rdoStatic.Text = "Static Pick List"
        Me.rdoStatic.UseVisualStyleBackColor = True
        '
        'rdoDynamic
        '
        Me.rdoDynamic.AutoSize = True
        Me.rdoDynamic.Location = New System.Drawing.Point(152, 21)
        Me.rdoDynamic.Name = "rdoDynamic"
        Me.rdoDynamic.Size = New System.Drawing.Size(131, 18)
        Me.rdoDynamic.TabIndex = 1
        Me.rdoDynamic.Text = "Dynamic Pick List"
        Me.rdoDynamic.UseVisualStyleBackColor = True
        '
        'grpPickList
        '
        Me.grpPickList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPickList.Controls.Add(Me.grpDynamic)
        Me.grpPickList.Controls.Add(Me.grpStatic)
        Me.grpPickList.Controls.Add(Me.rdoDynamic)
        Me.grpPickList.Controls.Add(Me.rdoStatic)
        Me.grpPickList.Location = New System.Drawing.Point(29, 145)
        Me.grpPickList.Name = "grpPickList"
        Me.grpPickList.Size = New System.Drawing.Size(548, 358)
        Me.grpPickList.TabIndex = 3
        Me.grpPickList.TabStop = False
        Me.grpPickList.Text = "Pick List:"
        '
        'grpDynamic
        '
        Me.grpDynamic.Controls.Add(Me.txtSQL)
        Me.grpDynamic.Location = New System.Drawing.Point(14, 207)
        Me.grpDynamic.Name = "grpDynamic"
        Me.grpDynamic.Size = New System.Drawing.Size(528, 140)
        Me.grpDynamic.TabIndex = 3
        Me.grpDynamic.TabStop = False
        Me.grpDynamic.Text = "Dynamic Pick List SQL:"
        '
        'txtSQL
        '
        Me.txtSQL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(6, 21)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(513, 113)
        Me.txtSQL.TabIndex = 0
        '
        'grpStatic
        '
        Me.grpStatic.Controls.Add(Me.cmdClear)
        Me.grpStatic.Controls.Add(Me.cmdAdd)
        Me.grpStatic.Controls.Add(Me.txtPickListItem)
        Me.grpStatic.Controls.Add(Me.lstPickList)
        Me.grpStatic.Location = New System.Drawing.Point(14, 45)
        Me.grpStatic.Name = "grpStatic"
        Me.grpStatic.Size = New System.Drawing.Size(528, 156)
        Me.grpStatic.TabIndex = 2
        Me.grpStatic.TabStop = False
        Me.grpStatic.Text = "Static Pick List Items:"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(447, 23)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 2
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(371, 23)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtPickListItem
        '
        Me.txtPickListItem.Location = New System.Drawing.Point(6, 24)
        Me.txtPickListItem.Name = "txtPickListItem"
        Me.txtPickListItem.Size = New System.Drawing.Size(359, 22)
        Me.txtPickListItem.TabIndex = 0
        '
        'lstPickList
        '
        Me.lstPickList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPickList.FormattingEnabled = True
        Me.lstPickList.ItemHeight = 14
        Me.lstPickList.Location = New System.Drawing.Point(6, 52)
        Me.lstPickList.Name = "lstPickList"
        Me.lstPickList.Size = New System.Drawing.Size(516, 88)
        Me.lstPickList.TabIndex = 3
        '
        'txtParameterDescription
        '
        Me.txtParameterDescription.Location = New System.Drawing.Point(27, 75)
        Me.txtParameterDescription.Name = "txtParameterDescription"
        Me.txtParameterDescription.Size = New System.Drawing.Size(548, 22)
        Me.txtParameterDescription.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 57)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Parameter Description:"
        '
        'frmSQLExportParam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 544)
        Me.Controls.Add(Me.txtParameterDescription)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpPickList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.txtParameterName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddDataType)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmSQLExportParam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Export Parameter"
        Me.grpPickList.ResumeLayout(False)
        Me.grpPickList.PerformLayout()
        Me.grpDynamic.ResumeLayout(False)
        Me.grpDynamic.PerformLayout()
        Me.grpStatic.ResumeLayout(False)
        Me.grpStatic.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddDataType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtParameterName As System.Windows.Forms.TextBox
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoStatic As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDynamic As System.Windows.Forms.RadioButton
    Friend WithEvents grpPickList As System.Windows.Forms.GroupBox
    Friend WithEvents grpDynamic As System.Windows.Forms.GroupBox
    Friend WithEvents grpStatic As System.Windows.Forms.GroupBox
    Friend WithEvents txtSQL As TextBox
    Friend WithEvents cmdAdd As Button
    Friend WithEvents txtPickListItem As TextBox
    Friend WithEvents lstPickList As ListBox
    Friend WithEvents txtParameterDescription As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdClear As Button
End Class
