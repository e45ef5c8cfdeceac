<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomFieldInsert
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
    Friend WithEvents txtFieldName As System.Windows.Forms.TextBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddDisplayType As System.Windows.Forms.ComboBox
    Friend WithEvents ddDataType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpPicklist As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lstPickList As System.Windows.Forms.ListBox
    Friend WithEvents txtPicklistItem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtFieldName = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddDisplayType = New System.Windows.Forms.ComboBox()
        Me.ddDataType = New System.Windows.Forms.ComboBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpPicklist = New System.Windows.Forms.GroupBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstPickList = New System.Windows.Forms.ListBox()
        Me.txtPicklistItem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpPicklist.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFieldName
        '
        Me.txtFieldName.Location = New System.Drawing.Point(24, 64)
        Me.txtFieldName.MaxLength = 50
        Me.txtFieldName.Name = "txtFieldName"
        Me.txtFieldName.Size = New System.Drawing.Size(240, 22)
        Me.txtFieldName.TabIndex = 0
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(24, 112)
        Me.txtDescr.MaxLength = 254
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(704, 22)
        Me.txtDescr.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Field Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Description"
        '
        'ddDisplayType
        '
        Me.ddDisplayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDisplayType.Items.AddRange(New Object() {"Textbox - Singleline", "Textbox - Multiline", "Drop Down List"})
        Me.ddDisplayType.Location = New System.Drawing.Point(24, 192)
        Me.ddDisplayType.Name = "ddDisplayType"
        Me.ddDisplayType.Size = New System.Drawing.Size(240, 22)
        Me.ddDisplayType.TabIndex = 3
        '
        'ddDataType
        '
        Me.ddDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDataType.Items.AddRange(New Object() {"String", "Integer", "Decimal", "Date"})
        Me.ddDataType.Location = New System.Drawing.Point(24, 152)
        Me.ddDataType.Name = "ddDataType"
        Me.ddDataType.Size = New System.Drawing.Size(240, 22)
        Me.ddDataType.TabIndex = 2
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(24, 440)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(112, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(152, 440)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(112, 23)
        Me.cmdDone.TabIndex = 5
        Me.cmdDone.Text = "Done"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(336, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "CREATE A NEW CUSTOM FIELD"
        '
        'grpPicklist
        '
        Me.grpPicklist.Controls.Add(Me.cmdRemove)
        Me.grpPicklist.Controls.Add(Me.cmdAdd)
        Me.grpPicklist.Controls.Add(Me.lstPickList)
        Me.grpPicklist.Controls.Add(Me.txtPicklistItem)
        Me.grpPicklist.Enabled = False
        Me.grpPicklist.Location = New System.Drawing.Point(24, 224)
        Me.grpPicklist.Name = "grpPicklist"
        Me.grpPicklist.Size = New System.Drawing.Size(480, 200)
        Me.grpPicklist.TabIndex = 70
        Me.grpPicklist.TabStop = False
        Me.grpPicklist.Text = "Custom Field Values Picklist"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(384, 24)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(304, 24)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        '
        'lstPickList
        '
        Me.lstPickList.BackColor = System.Drawing.SystemColors.Control
        Me.lstPickList.ItemHeight = 14
        Me.lstPickList.Location = New System.Drawing.Point(16, 48)
        Me.lstPickList.Name = "lstPickList"
        Me.lstPickList.Size = New System.Drawing.Size(440, 130)
        Me.lstPickList.TabIndex = 69
        '
        'txtPicklistItem
        '
        Me.txtPicklistItem.Location = New System.Drawing.Point(16, 24)
        Me.txtPicklistItem.Name = "txtPicklistItem"
        Me.txtPicklistItem.Size = New System.Drawing.Size(288, 22)
        Me.txtPicklistItem.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Data Type"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 16)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Display Type"
        '
        'frmCustomFieldInsert
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpPicklist)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.ddDataType)
        Me.Controls.Add(Me.ddDisplayType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.txtFieldName)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCustomFieldInsert"
        Me.Text = "Custom Fields"
        Me.grpPicklist.ResumeLayout(False)
        Me.grpPicklist.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
